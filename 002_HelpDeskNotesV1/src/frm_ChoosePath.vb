''' <summary>
''' Dialog result is OK only through Save, which is enabled only for an existing folder other than
''' My.Settings.db_rootPath; this form never writes that setting itself.
''' </summary>
Public Class frm_ChoosePath

    ''' <summary> Holds the Last used TextField of the inputFields. </summary>
    Private LastTextField As Control

    ''' <summary> Loads to set the Style to doubleBuffered. to Prevent FlickerEffects. </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Sets the Style to optimizeDoublebuffer 
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        'updates the Style of the Form
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
    End Sub

    ''' <summary>Saves a new db_Path if a newPath is choosen by the user.</summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        'sets DR to ok
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary> Closes the Form. </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        'sets DR to cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary> 
    ''' <para>Opens a new SearchDia to search for the new db_Path.</para>
    ''' <para>Only ExistingFolders can be Selected. </para> 
    ''' </summary>
    Private Sub btn_Browse_Click(sender As Object, e As EventArgs) Handles btn_Browse.Click
        ' Writing the selected path into the text box raises TextChanged, which decides whether
        ' Save is enabled.
        Dim folderDialogResult As DialogResult = fbd_choosePath.ShowDialog(Me)
        'checks if the action wasn't cancel and if the directory exists
        If folderDialogResult = Windows.Forms.DialogResult.OK AndAlso IO.Directory.Exists(fbd_choosePath.SelectedPath) Then
            ' Set Text
            txtb_choosenPath.Text = fbd_choosePath.SelectedPath
            ' Set Fokus on the TextField.
            txtb_choosenPath.Select()
        End If
    End Sub

    ''' <summary> Enables the Save Button if the Path is vald. </summary>
    Private Sub txtb_choosenPath_TextChanged(sender As Object, e As EventArgs) Handles txtb_choosenPath.TextChanged
        'checks if the PATH is not empty, if the Directory exists and differs from the actual db_rootPath.
        If txtb_choosenPath.Text <> "" AndAlso IO.Directory.Exists(txtb_choosenPath.Text) AndAlso txtb_choosenPath.Text <> My.Settings.db_rootPath Then
            'Enables the Save Button
            btn_Save.Enabled = True
        Else
            ' The comparison with db_rootPath is exact text, so a trailing backslash or different
            ' casing counts as a new folder.
            btn_Save.Enabled = False
        End If
    End Sub

    ''' <summary>Checks if on Enter/Return perform the SAVE-button-click. order to Start a new db_path.</summary>
    ''' <remarks>If all conditions fo the TextChanged are filled to Save the db_path.</remarks>
    Private Sub txtb_choosenPath_KeyDown(sender As Object, e As KeyEventArgs) Handles txtb_choosenPath.KeyDown
        ' KeyData includes modifiers, so Shift+Enter or Ctrl+Escape match neither case.
        Select Case e.KeyData
            ' PerformClick does nothing while Save is disabled, so Enter confirms only when the
            ' TextChanged check has passed.
            Case Keys.Return
                ' Simulates a Button Press, IF the button is Enabled. 
                btn_Save.PerformClick()
            Case Keys.Escape
                btn_Cancel.PerformClick()
        End Select
    End Sub

    ''' <summary> Copy the SelectedText into the Clipboard. </summary>
    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        ' If the source control is missing or the clipboard fails, the error is swallowed and
        ' nothing is copied.
        Try
            'Copies the selected Text into the Clipboard.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary> Paste the SelectedText into the DescriptionBox. </summary>
    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        Try
            'Paste the Text from the Clipboard into the Possition of the Caret into the Text.
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText()
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary> Sets the Last Control as LastTextField. </summary>
    Private Sub cms_CopyPaste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_CopyPaste.Opening
        ' Copy and Paste act on the control that opened the menu, so it is stored here.
        LastTextField = cms_CopyPaste.SourceControl
    End Sub
End Class
