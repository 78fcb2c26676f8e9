''' <summary>
''' Lets the user pick one image file, by the browse dialog or by dropping it on the preview box,
''' then copies it into the Pictures folder under the database root and records the copy's path.
''' Browsing and dropping both pass through PicOK, which fills the path box, the preview and a
''' suggested name. Saving copies the file, writes the new path into the bound path box, ends the
''' edit on bs_Pictures and closes with OK. A copy and paste context menu acts on whichever text box
''' opened it.
''' </summary>
Public Class frm_AddPic

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Double buffering cuts flicker when the form and the preview image redraw.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
    End Sub

    Private Sub btn_Browse_Click(sender As Object, e As EventArgs) Handles btn_Browse.Click
        '
        Dim dr As DialogResult
        '
        dr = ofd_Pictures.ShowDialog(Me)
        '
        If dr = Windows.Forms.DialogResult.OK Then
            '
            PicOK(ofd_Pictures.FileName)
            '
        End If
        '
    End Sub

    ''' <summary>
    ''' Shared by browse and drop. The name box is only filled when it is empty, so a name the user
    ''' already typed is kept when they pick another file.
    ''' </summary>
    Private Sub PicOK(ByVal Path As String)

        ' For a missing file, the path, the preview and the name all stay as they were.
        If Not System.IO.File.Exists(Path) Then Exit Sub

        'Überprüfe ob die Datei existiert
        '
        rtb_PicPath.Text = Path
        '
        PathBoundPictureBox1.PicturePath = rtb_PicPath.Text
        '
        If txtb_PicName.Text = "" Then
            '
            txtb_PicName.Text = getFileName(Path, False)
            '
            txtb_PicName.Select()
            '
        End If
    End Sub
    '
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        '
        'Add the Picture into the Pictures folder and change the Path acc. to after the transfer
        '
        Dim PicPath As String = My.MySettings.Default.db_rootPath & "\Additional\Pictures\" & getFileName(rtb_PicPath.Text, True)
        ' The base path without the extension is used to build numbered names when the plain name
        ' is already taken.
        Dim PicPath_Without_Ext As String = My.MySettings.Default.db_rootPath & "\Additional\Pictures\" & getFileName(rtb_PicPath.Text, False)
        ' rtb_PicPath is bound to PicturePath, so the copied path must be in its text before
        ' EndEdit for the record to store the new location.
        Dim i As Integer
        '
        If Not System.IO.File.Exists(PicPath) Then
            '
            System.IO.File.Copy(rtb_PicPath.Text, PicPath, True)
            '
            rtb_PicPath.Text = PicPath
            '
        Else
            '
            i = 2
            '
            While System.IO.File.Exists(PicPath_Without_Ext & "(" & i & ")" & getFileExtension(rtb_PicPath.Text)) = True
                ' The search starts at (2): if cat.png and cat(2).png exist, cat(3).png is the
                ' first free name, and the copy is made under it.
                i += 1
            End While
            '
            System.IO.File.Copy(rtb_PicPath.Text, PicPath_Without_Ext & "(" & i & ")" & getFileExtension(rtb_PicPath.Text), True)
            '
            rtb_PicPath.Text = PicPath_Without_Ext & "(" & i & ")" & getFileExtension(rtb_PicPath.Text)
            '
        End If
        '
        'Continue with saving the database...
        '
        'Speichere alle erfassten Daten
        '
        bs_Pictures.EndEditPulled()
        '
        DialogResult = Windows.Forms.DialogResult.OK
        '
        Me.Validate()
        '
        Me.Close()
        '
    End Sub

    ''' <summary>
    ''' Nothing is copied and EndEdit is not called, so the binding source keeps its pending edit.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        '
        'Schliesse das Form ohne etwas abzuspeichern
        '
        DialogResult = Windows.Forms.DialogResult.Cancel
        '
        Me.Close()
        '
    End Sub

    'ContextMenu fur copy und past für erfasste Fields
    '
    Private LastTextField As Control

    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        Try
            ' If the opening control is not a TextBoxBase, or no menu has opened yet, the cast
            ' throws and the exception is swallowed, so the item does nothing.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cms_CopyPaste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_CopyPaste.Opening
        ' Remembers the control that opened the menu, so copy and paste act on it.
        LastTextField = cms_CopyPaste.SourceControl
    End Sub

    Private Sub txtb_PicName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtb_PicName.KeyDown
        ' KeyData includes modifier keys, so Shift+Enter or Ctrl+Escape match neither case.
        Select Case e.KeyData
            '
            Case Keys.Enter
                '
                btn_Save.PerformClick()
                '
            Case Keys.Escape
                '
                btn_Cancel.PerformClick()
                '
        End Select
    End Sub
    '
    Private Sub PathBoundPictureBox1_DragDrop(sender As Object, e As DragEventArgs) Handles PathBoundPictureBox1.DragDrop
        '
        For Each File As String In CType(e.Data, DataObject).GetFileDropList
            '
            PicOK(File)
            '
        Next
        '
    End Sub

    ''' <summary>
    ''' Only sets the drag effect; the file is loaded later in the DragDrop handler.
    ''' </summary>
    Private Sub PathBoundPictureBox1_DragEnter(sender As Object, e As DragEventArgs) Handles PathBoundPictureBox1.DragEnter
        '
        'Check File-Extension (.jpg, .png, .bmp, .ico)
        '
        Dim FileList As System.Collections.Specialized.StringCollection = CType(e.Data, DataObject).GetFileDropList
        '
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            '
            If FileList.Count < 2 Then
                '
                'Only one File can be dragged
                '
                Dim DropOK As Boolean = False
                '
                For Each File As String In FileList
                    '
                    If File.Contains(".jpg") OrElse File.Contains(".bmp") OrElse File.Contains(".png") OrElse File.Contains(".ico") Then
                        ' The test is a case-sensitive substring match anywhere in the path, so a
                        ' file ending in .JPG is not accepted.
                        DropOK = True
                    End If
                    '
                Next
                '
                If DropOK Then
                    e.Effect = DragDropEffects.Copy
                Else
                    e.Effect = DragDropEffects.None
                End If
                '
            Else
                ' Two or more files are refused outright.
                e.Effect = DragDropEffects.None
            End If
            '

        Else
            ' Non-file data such as dragged text is refused.
            e.Effect = DragDropEffects.None
        End If
        '
    End Sub
End Class
