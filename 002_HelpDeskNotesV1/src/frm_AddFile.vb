' A dialog that lets the user pick one file, by browsing or by dropping it on either text box,
' give it a name, and copy it into Additional\Files under My.Settings.db_rootPath. Browsing and
' dropping both go through FileOK, which fills the path box and proposes a name only when the name
' box is empty. Save is enabled only while both boxes hold text and the path exists. Saving copies
' the file under a free name, puts the destination into the path box, calls bs_Files.EndEditPulled
' and closes with OK.
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.IO

Public Class frm_AddFile

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'To reduce flickering
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
    End Sub

    Private Sub btn_Browse_Click(sender As Object, e As EventArgs) Handles btn_Browse.Click
        Dim Result As DialogResult

        Result = ofd_Files.ShowDialog(Me)
        If Result = Windows.Forms.DialogResult.OK Then
            FileOK(ofd_Files.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Paths that don't exist are ignored, and a name the user already typed is kept.
    ''' </summary>
    Private Sub FileOK(ByVal Path As String)
        If File.Exists(Path) Then
            txtb_FilePath.Text = Path
            If txtb_FileName.Text = "" Then
                txtb_FileName.Text = Path.getFileName(False)
                txtb_FileName.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles both boxes, so editing either one re-checks Save, including a File.Exists call on
    ''' each change.
    ''' </summary>
    Private Sub txtb_FileName_TextChanged(sender As Object, e As EventArgs) Handles txtb_FilePath.TextChanged, txtb_FileName.TextChanged
        If txtb_FileName.Text <> "" AndAlso txtb_FilePath.Text <> "" AndAlso File.Exists(txtb_FilePath.Text) Then
            btn_Save.Enabled = True
        Else
            btn_Save.Enabled = False
        End If
    End Sub


    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Dim PathWithExtension As String = My.Settings.db_rootPath & "\Additional\Files\" & txtb_FilePath.Text.getFileName(True)
        Dim PathWithOutExtension As String = My.Settings.db_rootPath & "\Additional\Files\" & txtb_FilePath.Text.getFileName(False)

        'copy File To DB
        If Not File.Exists(PathWithExtension) Then
            File.Copy(txtb_FilePath.Text, PathWithExtension, True)
            ' The box is overwritten only after the copy, because until then it holds the source
            ' path.
            txtb_FilePath.Text = PathWithExtension
        Else
            ' Numbering starts at 2. If the plain name is taken and the "(2)" variant also exists,
            ' i ends at 3.
            Dim i As Integer = 2
            While File.Exists(PathWithOutExtension & "(" & i & ")" & txtb_FilePath.Text.getFileExtension)
                i += 1
            End While

            File.Copy(txtb_FilePath.Text, PathWithOutExtension & "(" & i & ")" & txtb_FilePath.Text.getFileExtension, True)

            ' The extension is read from the box before it is replaced, so the source and target
            ' suffix match.
            txtb_FilePath.Text = PathWithOutExtension & "(" & i & ")" & txtb_FilePath.Text.getFileExtension
        End If

        bs_Files.EndEditPulled()

        ' DialogResult is set before Close so the caller sees OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Validate()
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "cms_CopyPaste Functions"
    ''' <summary>
    ''' Set when the menu opens, from its SourceControl, so copy and paste act on the box that was
    ''' right-clicked.
    ''' </summary>
    Dim LastTextField As Control

    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        Try
            ' Any failure is swallowed, including Clipboard.SetText rejecting an empty selection.
            Clipboard.SetText(DirectCast(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception
            'nichts tun
        End Try
    End Sub

    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            DirectCast(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText
        Catch ex As Exception
            'nichts tun
        End Try
    End Sub

    Private Sub cms_CopyPaste_Opening(sender As Object, e As CancelEventArgs) Handles cms_CopyPaste.Opening
        LastTextField = cms_CopyPaste.SourceControl
    End Sub
#End Region


    Private Sub txtb_FileName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtb_FileName.KeyDown
        ' KeyData includes modifiers, so only a plain Enter or Escape matches.
        Select Case e.KeyData
            Case Keys.Enter
                btn_Save.PerformClick()
            Case Keys.Escape
                btn_Cancel.PerformClick()
        End Select
    End Sub
    Private Sub txtb_FilePath_KeyDown(sender As Object, e As KeyEventArgs) Handles txtb_FilePath.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                btn_Save.PerformClick()
            Case Keys.Escape
                btn_Cancel.PerformClick()
        End Select
    End Sub


    Private Sub txtb_FileName_DragDrop(sender As Object, e As DragEventArgs) Handles txtb_FileName.DragDrop, txtb_FilePath.DragDrop
        ' Each dropped path goes through FileOK, so the last existing one wins.
        For Each Path As String In DirectCast(e.Data, DataObject).GetFileDropList
            FileOK(Path)
        Next
    End Sub

    Private Sub txtb_FileName_DragEnter(sender As Object, e As DragEventArgs) Handles txtb_FileName.DragEnter, txtb_FilePath.DragEnter
        Dim AllowableFiles As System.Collections.Specialized.StringCollection
        AllowableFiles = DirectCast(e.Data, DataObject).GetFileDropList()

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then          'Determine whether the data is in a format you can use
            ' A drop of zero or one file shows Copy. Two or more are refused.
            If AllowableFiles.Count < 2 Then e.Effect = DragDropEffects.Copy Else e.Effect = DragDropEffects.None 'Display Copy as drop effects
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub


End Class
