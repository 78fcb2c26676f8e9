''' <summary>
''' A dialog for creating or editing one note. The note row comes from bs_Categorys_Notes, and its
''' pictures, files and links appear in three child binding sources, which Form_Load ties to that
''' note through the relations rel_Note_Pic, rel_Note_File and rel_Note_Link. Each Add button
''' commits the note, adds a child row and lets a sub-form fill it. Cancel on that sub-form removes
''' the row again, and each Delete button removes the current child. The two context menus save
''' their source control in the class fields when they open, so the copy, paste and show-in-folder
''' handlers know which control to act on. The caller reads the outcome from DialogResult, which is
''' OK after Save and Cancel after Cancel.
''' </summary>
Public Class frm_NoteCreationEdition
    '####################################################################################################################################################################################################
    '################################################# Felder
    '####################################################################################################################################################################################################
    '----------------------------------------------------------------Wird benötigt um an die passende Klasse der kopier- oder einzufügenden Daten zu gelangen---------------------------------
    Dim LastTextField As Control
    ''' <summary>
    ''' Set by cms_ShowInFolder_Opening to the Name of the list box that opened the menu.
    ''' tsmi_ShowFolder_Click compares it to literal control names, so renaming a list box in the
    ''' designer breaks that match.
    ''' </summary>
    Dim LastListBoxName As String

    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# Form Handling
    '####################################################################################################################################################################################################
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' SetStyle only records the flag, and UpdateStyles applies the changed style bits to the
        ' window.
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
        ' Each child source shows only the rows related to the current note through the named
        ' relation. If a relation name differs from the dataset's, these lists will not follow the
        ' note.
        bs_Pictures.BindChildRows(bs_Categorys_Notes, "rel_Note_Pic")
        bs_Files.BindChildRows(bs_Categorys_Notes, "rel_Note_File")
        bs_Links.BindChildRows(bs_Categorys_Notes, "rel_Note_Link")
        txtb_NoteName.Focus()
    End Sub
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' The order matters: pending note edits are committed first, then Validate pushes the
        ' focused control's value. This happens before Close, so typing that has not left its
        ' field yet is still kept.
        bs_Categorys_Notes.EndEditPulled()
        ' On a form shown modally, setting DialogResult already ends the dialog once this handler
        ' returns. The caller checks for OK to decide whether the edits count.
        DialogResult = Windows.Forms.DialogResult.OK
        Validate()
        Me.Close()
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Only sets the result. Whatever was already committed to the bound rows is left for the
        ' caller to keep or reject.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# NotesName-Logic
    '####################################################################################################################################################################################################
    Private Sub txtb_NoteName_TextChanged(sender As Object, e As EventArgs) Handles txtb_NoteName.TextChanged
        ' A note needs a name before it can be saved or given children. An empty name disables
        ' Save and all three Add buttons, while a name of only spaces still counts as filled in.
        If txtb_NoteName.Text <> "" Then
            btn_Save.Enabled = True
            btn_AddPicture.Enabled = True
            btn_AddFile.Enabled = True
            btn_AddLink.Enabled = True
        Else
            btn_Save.Enabled = False
            btn_AddPicture.Enabled = False
            btn_AddFile.Enabled = False
            btn_AddLink.Enabled = False
        End If
    End Sub

    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# Bilder-Logic
    '####################################################################################################################################################################################################
    '--------------------------------------------------Bild hinzufügen-------------------------------------------------------
    Private Sub btn_AddPicture_Click(sender As Object, e As EventArgs) Handles btn_AddPicture.Click
        Dim dialog As DialogResult
        Dim fm As New frm_AddPic
        ' The note and the focused control are committed before the child row is added. The new
        ' picture row is then created against the note's current, finished state.
        bs_Categorys_Notes.EndEditPulled()
        Me.Validate()
        ' AddNewCurrent returns the new row's DataRowView and makes it Current, so the sub-form edits
        ' that row directly and RemoveCurrent on Cancel removes exactly it. Any result other than
        ' Cancel keeps the row.
        fm.bs_Pictures.DataSource = bs_Pictures.AddNewCurrent()
        dialog = fm.ShowDialog(Me)
        If dialog = Windows.Forms.DialogResult.Cancel Then
            bs_Pictures.RemoveCurrent()
        End If

    End Sub
    '--------------------------------------------------Bild löschen---------------------------------------------------------
    Private Sub btn_Delete_Picture_Click(sender As Object, e As EventArgs) Handles btn_Delete_Picture.Click
        Try
            ' BindingSource.RemoveCurrent throws InvalidOperationException when the list is empty
            ' or has no current item. Here that exception is caught and its full text is shown, so
            ' clicking Delete on an empty list gives a message box instead of a crash.
            bs_Pictures.RemoveCurrent()
            bs_Pictures.EndEdit()
            Me.Validate()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub lstb_Pictures_DoubleClick(sender As Object, e As EventArgs) Handles lstb_Pictures.DoubleClick, PathBoundPictureBox1.DoubleClick
        ShowPicture()
    End Sub
    ''' <summary>
    ''' Sizes a viewer from the picture's own pixel size and shows it modally. Every failure, such
    ''' as a missing file, no current row or a path that is not an image, is swallowed, so the
    ''' viewer simply does not appear.
    ''' </summary>
    Private Sub ShowPicture()
        Try
            Dim frm As New frm_PicView
            ' The viewer binds to this same row view, so it shows the same data the list shows.
            frm.bs_Pictures.DataSource = bs_Pictures.Current
            Dim picpath As String = CType(bs_Pictures.Current, DataRowView).Row("PicturePath").ToString
            ' Backslashes are swapped for the platform's separator. On Windows the separator is
            ' already a backslash, so the path does not change.
            Dim bild1 As Image = Image.FromFile(picpath.Replace("\", IO.Path.DirectorySeparatorChar))
            ' The size is worked out from the image size together with the fixed values 720 and
            ' 960 through MaximumInteger.
            frm.Height = MaximumInteger(bild1.Height, 720)
            frm.Width = MaximumInteger(bild1.Width, 960)
            ' Image.FromFile keeps the file locked until it is disposed. The image is only needed
            ' for its dimensions here, so it is released before the dialog opens.
            bild1.Dispose()
            frm.ShowDialog(Me)
            frm.Dispose()

        Catch ex As Exception
        End Try

    End Sub
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# Dateien-Logic
    '####################################################################################################################################################################################################
    '--------------------------------------------------Dateie hinzufügen-------------------------------------------------------
    Private Sub btn_AddFile_Click(sender As Object, e As EventArgs) Handles btn_AddFile.Click
        Dim dialog As DialogResult
        Dim fm As New frm_AddFile
        ' Same order as for pictures: the note is committed first, then a new file row becomes
        ' Current and is given to the sub-form.
        bs_Categorys_Notes.EndEditPulled()
        Me.Validate()
        ' If the sub-form returns anything other than Cancel, the new row stays in bs_Files.
        fm.bs_Files.DataSource = bs_Files.AddNewCurrent()
        dialog = fm.ShowDialog(Me)
        If dialog = Windows.Forms.DialogResult.Cancel Then
            bs_Files.RemoveCurrent()
        End If
    End Sub

    '--------------------------------------------------Dateie löschen---------------------------------------------------------
    Private Sub btn_Delete_File_Click(sender As Object, e As EventArgs) Handles btn_Delete_File.Click
        Try
            ' An empty list makes RemoveCurrent throw, and the catch reports that error in a
            ' message box.
            bs_Files.RemoveCurrent()
            bs_Files.EndEdit()
            Me.Validate()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '-------------------------------ÖffnenDialog--------------------------------------------------
    Private Sub lstb_Files_DoubleClick(sender As Object, e As EventArgs) Handles lstb_Files.DoubleClick
        ' This check stops the cast below from reading Current when there is no current item.
        If bs_Files.Count > 0 Then
            ' Opens the file with its associated program. An empty list does nothing, and a file
            ' that was moved or has no program to open it is reported.
            Try
                System.Diagnostics.Process.Start(CType(bs_Files.Current, DataRowView).Row("FilePath").ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# Verknüpfung-Logic
    '####################################################################################################################################################################################################
    Private Sub btn_AddLink_Click(sender As Object, e As EventArgs) Handles btn_AddLink.Click
        Dim dialog As DialogResult
        Dim fm As New frm_AddLink
        ' The note is committed before the link row is added, just as the picture and file
        ' handlers do.
        bs_Categorys_Notes.EndEditPulled()
        Me.Validate()
        fm.bs_Links.DataSource = bs_Links.AddNewCurrent
        dialog = fm.ShowDialog(Me)
        If dialog = Windows.Forms.DialogResult.Cancel Then
            bs_Links.RemoveCurrent()
        End If
    End Sub
    Private Sub btn_Delete_Link_Click(sender As Object, e As EventArgs) Handles btn_Delete_Link.Click
        Try
            ' With no links, RemoveCurrent throws, and the exception text is shown.
            bs_Links.RemoveCurrent()
            bs_Links.EndEdit()
            Me.Validate()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub lstb_Links_DoubleClick(sender As Object, e As EventArgs) Handles lstb_Links.DoubleClick
        If bs_Links.Count > 0 Then
            ' Opens LinkURL through the shell, so web addresses go to the default browser. An
            ' empty list does nothing, and an address the shell cannot open is reported.
            Try
                System.Diagnostics.Process.Start(CType(bs_Links.Current, DataRowView).Row("LinkURL").ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '####################################################################################################################################################################################################
    '################################################# Kopier-und Einfügefunktion
    '####################################################################################################################################################################################################
    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        Try
            ' Clipboard.SetText throws on a null or empty string. With no text selected, the copy
            ' does nothing, and the empty catch hides it. If the menu was opened from a control
            ' that is not a TextBoxBase, the cast fails and is also ignored.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            ' Replaces the selection, or inserts at the caret when nothing is selected. When the
            ' clipboard has no text, GetText returns an empty string, so the selected text is just
            ' removed.
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cms_CopyPaste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_CopyPaste.Opening
        ' SourceControl is the control the menu was opened on. Saving it here lets one menu serve
        ' several text boxes.
        LastTextField = cms_CopyPaste.SourceControl
    End Sub
    '-------------------------------------------Datei-/Bild- Pfad im Explorer anzeigen-------------------------------------------------------------------
    Private Sub tsmi_ShowFolder_Click(sender As Object, e As EventArgs) Handles tsmi_ShowFolder.Click
        ' Only the two list boxes with file-system paths are handled. Any other saved name, or
        ' Nothing before the menu has opened once, falls through and does nothing.
        Select Case LastListBoxName
            Case "lstb_Pictures"
                If bs_Pictures.Count > 0 Then
                    Try
                        ' "/select,path" makes Explorer open the containing folder with the item
                        ' highlighted. If Explorer cannot start, the error is ignored.
                        System.Diagnostics.Process.Start("explorer.exe", "/select," & CType(bs_Pictures.Current, DataRowView).Row("PicturePath").ToString.Replace("\", IO.Path.DirectorySeparatorChar))
                    Catch ex As Exception
                    End Try
                End If
            Case "lstb_Files"
                If bs_Files.Count > 0 Then
                    Try
                        System.Diagnostics.Process.Start("explorer.exe", "/select," & CType(bs_Files.Current, DataRowView).Row("FilePath").ToString.Replace("\", IO.Path.DirectorySeparatorChar))
                    Catch ex As Exception
                    End Try
                End If
        End Select
    End Sub
    Private Sub cms_ShowInFolder_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_ShowInFolder.Opening
        ' Links hold URLs, not paths, so the entry is hidden for the links list. Every other
        ' source control shows it.
        Select Case cms_ShowInFolder.SourceControl.Name
            Case "lstb_Links"
                tsmi_ShowFolder.Visible = False
            Case Else
                tsmi_ShowFolder.Visible = True
        End Select
        ' Saved on every opening so the click handler acts on the list the user right-clicked,
        ' even when the menu is shared by several list boxes.
        LastListBoxName = cms_ShowInFolder.SourceControl.Name
    End Sub

End Class
