Imports System.ComponentModel
Public Class frm_DetailView

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set FormStyle once
        Me.SetStyle(
            ControlStyles.OptimizedDoubleBuffer,
            True)
        ' SetStyle changes apply only after UpdateStyles.
        Me.UpdateStyles()
        bs_Pictures.BindChildRows(bs_Categorys_Notes, "rel_Note_Pic")
        bs_Files.BindChildRows(bs_Categorys_Notes, "rel_Note_File")
        bs_Links.BindChildRows(bs_Categorys_Notes, "rel_Note_Link")
    End Sub

    'Open the Image relating to the current Picture as a new Form.
    Private Sub lstb_Pictures_DoubleClick(sender As Object, e As EventArgs) _
        Handles lstb_Pictures.DoubleClick, PicturePathPathBoundPictureBox.DoubleClick
        ShowPicture()
    End Sub
    Private Sub ShowPicture()
        ' An empty list, a missing file or a non-image path throws here and is swallowed, so no
        ' window opens.
        Try
            'Create new form to show PictureBox in original Size
            Dim ViewSingle As New frm_PicView
            ' The viewer gets the single current row view, not the whole list.
            ViewSingle.bs_Pictures.DataSource = bs_Pictures.Current
            Dim Bitmap As Image = Image.FromFile(CType(bs_Pictures.Current, DataRowView).Row("PicturePath").ToString.Replace("\", IO.Path.DirectorySeparatorChar))
            ViewSingle.Height = Bitmap.Height.MaximumInteger(720)
            ViewSingle.Width = Bitmap.Width.MaximumInteger(960)
            ' Image.FromFile keeps the file locked until the image is disposed, so the bitmap is
            ' released once its size has been read.
            Bitmap.Dispose()
            'Show Form in original Size
            ViewSingle.ShowDialog(Me)
            ViewSingle.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    'Open files marked at a Note in the Programm connected to the File Type
    Private Sub lstb_Files_DoubleClick(sender As Object, e As EventArgs) Handles lstb_Files.DoubleClick
        ' The count check keeps Current from being Nothing on an empty list. A file that was moved
        ' or has no program to open it is reported.
        If bs_Files.Count > 0 Then
            Try
                Process.Start(CType(bs_Files.Current, DataRowView).Row("FilePath").ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    'Open links marked at a Note
    Private Sub lstb_Links_DoubleClick(sender As Object, e As EventArgs) Handles lstb_Links.DoubleClick
        If bs_Links.Count > 0 Then
            Try
                Process.Start(CType(bs_Links.Current, DataRowView).Row("LinkURL").ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Set only when cms_CopyPaste opens, so Copy and Paste act on the control the menu was opened
    ''' from.
    ''' </summary>
    Private LastTextField As Control
    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        Try
            ' A control that is not a TextBoxBase, or no control yet, fails the cast and nothing
            ' is copied.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cms_CopyPaste_Opening(sender As Object, e As CancelEventArgs) Handles cms_CopyPaste.Opening
        'To avoid Options greyed out when TextBox is read-only hide options if control could not insert text
        If cms_CopyPaste.SourceControl.Name = "rtb_NoteText" Then
            ctsmi_Paste.Visible = False
        Else
            ctsmi_Paste.Visible = True
        End If
        LastTextField = cms_CopyPaste.SourceControl
    End Sub


    'Open Picture or File in explorer and mark it
    Private LastListBoxName As String
    Private Sub tsmi_ShowFolder_Click(sender As Object, e As EventArgs) Handles tsmi_ShowFolder.Click
        'Only Pictures or Files can be shown in folder
        Select Case LastListBoxName
            Case "lstb_Pictures"
                If bs_Pictures.Count > 0 Then
                    Try
                        ' The "/select," switch makes Explorer open the containing folder with the
                        ' item highlighted.
                        Process.Start("explorer.exe", "/select," & CType(bs_Pictures.Current, DataRowView).Row("PicturePath").ToString.Replace("\", IO.Path.DirectorySeparatorChar))
                    Catch ex As Exception
                    End Try
                End If
                'Files
            Case "lstb_Files"
                If bs_Files.Count > 0 Then
                    Try
                        Process.Start("explorer.exe", "/select," & CType(bs_Files.Current, DataRowView).Row("FilePath").ToString.Replace("\", IO.Path.DirectorySeparatorChar))
                    Catch ex As Exception
                    End Try
                End If
        End Select
    End Sub


    'Only Pictures or Files can be shown in folder
    Private Sub cms_ShowInFolder_Opening(sender As Object, e As CancelEventArgs) Handles cms_ShowInFolder.Opening
        Select Case cms_ShowInFolder.SourceControl.Name
            Case "lstb_Links"
                tsmi_ShowFolder.Visible = False
            Case Else
                tsmi_ShowFolder.Visible = True
        End Select
        ' Kept so the click handler knows which list the menu was opened from.
        LastListBoxName = cms_ShowInFolder.SourceControl.Name
    End Sub

End Class
