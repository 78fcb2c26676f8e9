''' <summary>
''' Shows a picture in a form that closes on Escape and has a menu item that opens Explorer at the
''' picture's file.
''' </summary>
Public Class frm_PicView

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Double buffering cuts flicker when the picture repaints, and UpdateStyles applies the
        ' new style.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        ' The picture box holds the focus, so the form sees Escape only with KeyPreview on.
        Me.KeyPreview = True
    End Sub
    Private Sub frm_PicView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub tsmi_ShowFolder_Click(sender As Object, e As EventArgs) Handles tsmi_ShowFolder.Click
        Try
            ' The "/select," switch makes Explorer open the folder that holds this file, with the
            ' file highlighted.
            Process.Start("explorer.exe", "/select," & PicturePathPathBoundPictureBox.PicturePath.Replace("\", IO.Path.DirectorySeparatorChar))
        Catch ex As Exception

        End Try
    End Sub
End Class
