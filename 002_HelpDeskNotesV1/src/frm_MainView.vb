Imports System.ComponentModel
Imports System.IO
Imports System.Timers

Public Class frm_MainView

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread every 60000 ms (one minute), so
    ''' the handler must not touch controls.
    ''' </summary>
    Public WithEvents tim_Ram As New System.Timers.Timer() With {.Interval = 60000, .Enabled = True}

    Private Sub tim_Ram_Elapsed(ByVal sender As System.Object, ByVal e As ElapsedEventArgs) Handles tim_Ram.Elapsed
        Extra.ReduceRam()
    End Sub

    Dim LastTextField As Control
    Dim SaveorNot As Boolean = False

#Region "Form Actions"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' These are Integers, so comparing with Nothing means comparing with 0. A stored size of 0
        ' counts as unset and the designer size is kept.
        If My.Settings.mainwidth <> Nothing AndAlso My.Settings.mainheight <> Nothing Then
            Me.Height = My.Settings.mainheight
            Me.Width = My.Settings.mainwidth
        End If
        'DoubleBuffering
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
        lstb_Categorys.KeepSelection()
        lstb_Categorys_Notes.KeepSelection()

        'Read DB is Path is written, choose Path if not
        If My.Settings.db_rootPath = "" Then
            ChoosePath()
        Else
            If File.Exists(My.Settings.db_rootPath & "\hpdb.xml") Then
                ReadDB()
            End If
        End If


        'Set the List sort to Ascending
        bs_Categorys.Sort = "CategoryName" & " ASC"
        ' The sort stays set on the binding sources, so it survives every later reload.
        bs_Categorys_PositionChanged(bs_Categorys, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Under Mono the note list loses its relation while the form initializes, and is not told when
    ''' the category list gets its first row or loses its last, so it is pointed at the selected
    ''' category here (EndInit rebuilds its list). While a reset refills the category list, Mono
    ''' raises PositionChanged once at -1 before it selects the first row; the note list waits for
    ''' that row.
    ''' </summary>
    Private Sub bs_Categorys_PositionChanged(sender As Object, e As EventArgs) Handles bs_Categorys.PositionChanged
        If bs_Categorys.Position < 0 AndAlso bs_Categorys.Count > 0 Then Return
        bs_Categorys_Notes.DataMember = "rel_Cat_Note"
        CType(bs_Categorys_Notes, ISupportInitialize).EndInit()
        bs_Categorys_ListChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Mono rebuilds the note list without its sort whenever the selected category changes, also when
    ''' it is deleted or edited; the sort is set again, and takes only while a category is selected.
    ''' </summary>
    Private Sub bs_Categorys_ListChanged(sender As Object, e As EventArgs) Handles bs_Categorys.ListChanged
        If bs_Categorys.Position >= 0 Then
            bs_Categorys_Notes.Sort = "NoteName" & " ASC"
        End If
    End Sub

    ''' <summary>
    ''' Under Mono the lists do not follow an entry that the sort moves, the note's heading and text
    ''' do not show an edited note's new values, and they keep the last note when the note list
    ''' empties; here they do as on Windows. A saved new entry is moved to its place, then reported
    ''' again as added, which moves Mono's position past it; the position goes back to it.
    ''' </summary>
    Private Sub bs_ListChanged(sender As Object, e As ListChangedEventArgs) Handles bs_Categorys.ListChanged, bs_Categorys_Notes.ListChanged
        Dim Source As BindingSource = CType(sender, BindingSource)
        If e.ListChangedType = ListChangedType.ItemMoved AndAlso e.OldIndex = Source.Position Then
            Source.Position = e.NewIndex
            Source.CurrencyManager.Refresh()
        ElseIf e.ListChangedType = ListChangedType.ItemAdded AndAlso e.NewIndex = Source.Position - 1 AndAlso Not CType(Source(e.NewIndex), DataRowView).IsNew Then
            Source.Position = e.NewIndex
        ElseIf e.ListChangedType = ListChangedType.ItemChanged AndAlso e.NewIndex = Source.Position AndAlso Source Is bs_Categorys_Notes Then
            Source.CurrencyManager.Refresh()
        ElseIf Source.Count = 0 Then
            For Each Bound As Binding In Source.CurrencyManager.Bindings
                Bound.Control.Text = ""
            Next
        End If
    End Sub

    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Only the lock this window made is deleted, not one of another user.
        If tsmi_AllowEdit.Text = "Disable Edit" AndAlso File.Exists(My.Settings.db_rootPath & "\working.txt") Then
            File.Delete(My.Settings.db_rootPath & "\working.txt")
        End If
        WriteDB()
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' ResizeEnd also fires after a move. Maximizing does not raise it, so a maximized size is
    ''' never stored.
    ''' </summary>
    Private Sub frm_MainView_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        My.Settings.mainheight = Me.Height
        My.Settings.mainwidth = Me.Width
    End Sub
#End Region

#Region "DataBase Related Actions"
    Private Sub ReadDB()
        If File.Exists(My.Settings.db_rootPath & "\hpdb.xml") = True Then
            'Save Position so it remains the same after reload
            Dim old_Positon, old_Positon_Note As Integer

            ' Positions are kept as indexes, not row identities, so a reload with added or removed
            ' rows can land on a different entry. Both default to 0 when the lists are empty.
            If bs_Categorys.Count > 0 Then
                old_Positon = bs_Categorys.Position
                If bs_Categorys_Notes.Count > 0 Then
                    old_Positon_Note = bs_Categorys_Notes.Position
                End If
            End If

            'Read in the xml again
            Ds_HelpDeskNotes.Clear()
            ' ReadXml adds rows to the tables already loaded, so the Clear above is what keeps a
            ' reload from doubling the data.
            Ds_HelpDeskNotes.ReadXml(My.Settings.db_rootPath & "\hpdb.xml")

            'Set the Position
            Try
                bs_Categorys.Position = old_Positon
                ' Category position is restored first because the note list follows the selected
                ' category; setting the note position before would apply to the old category's
                ' notes.
                bs_Categorys_Notes.Position = old_Positon_Note
            Catch ex As Exception
                'nothing breaking for non existing Position
            End Try
        End If
    End Sub

    Private Sub WriteDB()
        ' Writes the whole dataset over the file. This happens only while edit is allowed, or after
        ' a path was chosen in this session and edit was not disabled since. Otherwise every
        ' WriteDB call does nothing.
        If SaveorNot = True Then
            Ds_HelpDeskNotes.WriteXml(My.Settings.db_rootPath & "\hpdb.xml")
        End If
    End Sub
#End Region

#Region "Path View"
    Private Sub tsmi_Change_Path_Click(sender As Object, e As EventArgs) Handles tsmi_Change_Path.Click
        ChoosePath()
    End Sub

    Private Sub ChoosePath()
        Dim ChooseWindow As New frm_ChoosePath
        ChooseWindow.txtb_choosenPath.Text = My.Settings.db_rootPath
        Dim choosendialog As DialogResult = ChooseWindow.ShowDialog(Me)
        If choosendialog = Windows.Forms.DialogResult.OK Then
            My.Settings.db_rootPath = ChooseWindow.txtb_choosenPath.Text
            ' CreateDirectory does nothing for folders that already exist, so choosing the same
            ' path again is harmless.
            Directory.CreateDirectory(My.Settings.db_rootPath & "\Additional")
            Directory.CreateDirectory(My.Settings.db_rootPath & "\Additional" & "\Pictures")
            Directory.CreateDirectory(My.Settings.db_rootPath & "\Additional" & "\Files")

            MessageBox.Show("New Path was choosen: " + Environment.NewLine + Environment.NewLine + My.Settings.db_rootPath)

            SaveorNot = True

            'clear before reload
            Ds_HelpDeskNotes.Clear()
            'Read DB
            ReadDB()
        ElseIf choosendialog = Windows.Forms.DialogResult.Cancel Then
            If My.Settings.db_rootPath <> "" Then
                MessageBox.Show("No new Path was choosen, still using: " + Environment.NewLine + Environment.NewLine + My.Settings.db_rootPath)
            Else
                MessageBox.Show("No Path was choosen. The Application can´t run without a Path." + Environment.NewLine + Environment.NewLine + "Application is now closing")
                ' Closing runs Form_Closing. With no path chosen, SaveorNot is still False, so
                ' nothing is written.
                Me.Close()
            End If

        End If
    End Sub
#End Region

#Region "Category Create,Edit,Delete"
    Private Sub tsmi_Add_Category_Click(sender As Object, e As EventArgs) Handles tsmi_Add_Category.Click
        Try
            Dim CategoryCreationWindow As New frm_CategoryName
            'AddNew Category
            CategoryCreationWindow.bs_Categorys.DataSource = bs_Categorys.AddNewCurrent
            Dim adddialog As DialogResult = CategoryCreationWindow.ShowDialog(Me)

            If adddialog = Windows.Forms.DialogResult.OK Then
                WriteDB()
            ElseIf adddialog = Windows.Forms.DialogResult.Cancel Then
                bs_Categorys.RemoveCurrent()
                WriteDB()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub tsmi_Edit_Category_Click(sender As Object, e As EventArgs) Handles tsmi_Edit_Category.Click
        'CHECK IF DATA AVIALABLE
        If bs_Categorys.Count > 0 Then
            Try
                Dim CategoryEditWindow As New frm_CategoryName
                ' The dialog is bound to the live row, so both dialog results write the file.
                CategoryEditWindow.bs_Categorys.DataSource = bs_Categorys.Current
                Dim editdialog As DialogResult = CategoryEditWindow.ShowDialog(Me)

                If editdialog = Windows.Forms.DialogResult.OK Then
                    WriteDB()
                ElseIf editdialog = Windows.Forms.DialogResult.Cancel Then
                    WriteDB()
                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        Else
            MessageBox.Show("No entry available")
        End If
    End Sub

    Private Sub tsmi_DeleteCategory_Click(sender As Object, e As EventArgs) Handles tsmi_DeleteCategory.Click
        Try
            'CATEGORY WILL BE DELETED IN EVERTY CASE
            'NOTES WILL BE DELETE ALONG THE Category
            bs_Categorys.RemoveCurrent()
            WriteDB()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Note Create,Edit,Delete"
    Private Sub tsmi_Add_Note_Click(sender As Object, e As EventArgs) Handles tsmi_Add_Note.Click
        Try
            Dim NoteCreationWindow As New frm_NoteCreationEdition
            'AddNew Note
            NoteCreationWindow.bs_Categorys_Notes.DataSource = bs_Categorys_Notes.AddNewCurrent
            Dim createnotedialog As DialogResult = NoteCreationWindow.ShowDialog(Me)

            If createnotedialog = Windows.Forms.DialogResult.OK Then
                WriteDB()
            ElseIf createnotedialog = Windows.Forms.DialogResult.Cancel Then
                bs_Categorys_Notes.RemoveCurrent()
                WriteDB()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub tsmi_Edit_Note_Click(sender As Object, e As EventArgs) Handles tsmi_Edit_Note.Click
        'CHECK IF DATA AVIALABLE
        If bs_Categorys_Notes.Count > 0 Then
            Try
                Dim NoteEditWindow As New frm_NoteCreationEdition
                'EDIT NOTE
                NoteEditWindow.bs_Categorys_Notes.DataSource = bs_Categorys_Notes.Current
                Dim editdialog As DialogResult = NoteEditWindow.ShowDialog(Me)
                If editdialog = Windows.Forms.DialogResult.OK Then
                    WriteDB()
                ElseIf editdialog = Windows.Forms.DialogResult.Cancel Then
                    WriteDB()
                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        Else
            MessageBox.Show("No entry available")
        End If
    End Sub

    Private Sub tsmi_Delete_Note_Click(sender As Object, e As EventArgs) Handles tsmi_Delete_Note.Click
        Try
            'NOTE WILL BE DELETED IN EVERTY CASE
            bs_Categorys_Notes.RemoveCurrent()
            WriteDB()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Display Detail View"
    Private Sub btn_DetailView_Click(sender As Object, e As EventArgs) Handles btn_DetailView.Click
        If bs_Categorys.Count > 0 Then
            If bs_Categorys_Notes.Count > 0 Then
                Try
                    Dim DetailView As New frm_DetailView
                    DetailView.bs_Categorys_Notes.DataSource = bs_Categorys_Notes.Current
                    DetailView.ShowDialog(Me)
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try
            Else
                MessageBox.Show("No entry available")
            End If
        End If
    End Sub
#End Region

#Region "Allow Edit"
    Private Sub tsmi_AllowEdit_Click(sender As Object, e As EventArgs) Handles tsmi_AllowEdit.Click
        Dim working_path As String = My.Settings.db_rootPath & "\working.txt"

        ' The edit state is held only in the menu caption. Changing either caption text breaks
        ' this toggle.
        If tsmi_AllowEdit.Text = "Allow Edit" Then
            ''Create the File
            If Not File.Exists(working_path) Then
                ' File.Create returns an open stream. Disposing it releases the handle so the lock
                ' file can be deleted later.
                File.Create(working_path).Dispose()
                ' Reload before enabling edits so changes start from the latest shared file.
                ReadDB()
                tsmi_Edit_Entrys.Visible = True
                tsmi_AllowEdit.Text = "Disable Edit"
                SaveorNot = True
            Else
                MessageBox.Show("Someone is already working on the Database")
            End If
        Else
            ''Delete working file
            File.Delete(working_path)
            tsmi_Edit_Entrys.Visible = False
            tsmi_AllowEdit.Text = "Allow Edit"
            SaveorNot = False
            ReadDB()
        End If
    End Sub

#End Region

#Region "Select List Search"
    'TEXTBOX FILTER
    Private Sub txtb_CategoryFilter_TextChanged(sender As Object, e As EventArgs) Handles txtb_CategoryFilter.TextChanged
        If txtb_CategoryFilter.Text <> "" Then
            ' This is a contains-match. The note filter applies only within the selected
            ' category's notes.
            bs_Categorys.Filter = String.Format("CategoryName LIKE '%{0}%' ", EscapeLikeValue(txtb_CategoryFilter.Text))
        Else
            bs_Categorys.Filter = ""
        End If
    End Sub

    Private Sub txtb_NoteFilter_TextChanged(sender As Object, e As EventArgs) Handles txtb_NoteFilter.TextChanged
        If txtb_NoteFilter.Text <> "" Then
            bs_Categorys_Notes.Filter = String.Format("NoteName LIKE '%{0}%' ", EscapeLikeValue(txtb_NoteFilter.Text))
        Else
            bs_Categorys_Notes.Filter = ""
        End If

    End Sub

    ''' <summary>
    ''' Escapes text for a DataColumn LIKE expression. Brackets make [ ] * % literal, and a quote is
    ''' doubled so the string literal stays closed. For example, "50%" becomes "50[%]" and "O'Neil"
    ''' becomes "O''Neil".
    ''' </summary>
    Private Function EscapeLikeValue(value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function
#End Region

#Region "Further MENU"
    Private Sub tsmi_RefreshDB_Click(sender As Object, e As EventArgs) Handles tsmi_RefreshDB.Click
        ReadDB()
    End Sub

    Private Sub tsmi_Notepad_Click(sender As Object, e As EventArgs) Handles tsmi_Notepad.Click
        'Open Notepad
        System.Diagnostics.Process.Start("notepad.exe")
    End Sub

#End Region

#Region "COPY PASTE"
    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        Try
            ' Errors are swallowed here. A control that is not a TextBoxBase, no control yet, or
            ' an empty selection (SetText rejects empty text) all do nothing.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            ' Paste replaces the current selection, or inserts at the caret when nothing is
            ' selected.
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cms_CopyPaste_Opening(sender As Object, e As CancelEventArgs) Handles cms_CopyPaste.Opening
        'Check if paste is available, or if it is a readOnly field -> hide for readOnly
        If cms_CopyPaste.SourceControl.Name = "rtb_NoteText" Then
            ctsmi_Paste.Visible = False
        Else
            ctsmi_Paste.Visible = True
        End If

        'set the last textfield
        LastTextField = cms_CopyPaste.SourceControl

    End Sub
#End Region

End Class
