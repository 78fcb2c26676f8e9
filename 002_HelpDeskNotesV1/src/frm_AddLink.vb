Public Class frm_AddLink

    ''' <summary>
    ''' Set when the shared context menu opens, so Copy and Paste act on whichever text box was
    ''' right-clicked.
    ''' </summary>
    Private LastTextField As Control

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reduce flickering when resizing
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        Me.UseContextMenuStrips()
    End Sub

    ''' <summary>
    ''' EndEdit commits the pending row to dt_Links before the caller sees OK.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' Make sure to save the data to the Links table
        bs_Links.EndEditPulled()
        ' Return that a save was done
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Validate()
        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' Close the form
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Keep this test identical to LinkURLTextBox_TextChanged. Save starts disabled, and only these
    ''' two handlers enable it.
    ''' </summary>
    Private Sub LinkNameTextBox_TextChanged(sender As Object, e As EventArgs) Handles LinkNameTextBox.TextChanged

        ' If the textboxes are not blank, then allow the save button
        If LinkNameTextBox.Text <> "" AndAlso LinkURLTextBox.Text <> "" Then
            btn_Save.Enabled = True
        Else
            btn_Save.Enabled = False
        End If

    End Sub

    Private Sub LinkURLTextBox_TextChanged(sender As Object, e As EventArgs) Handles LinkURLTextBox.TextChanged

        ' If the textboxes are not blank, then allow the save button
        If LinkNameTextBox.Text <> "" AndAlso LinkURLTextBox.Text <> "" Then
            btn_Save.Enabled = True
        Else
            btn_Save.Enabled = False
        End If

    End Sub

    Private Sub ctsmi_Copy_Click(sender As Object, e As EventArgs) Handles ctsmi_Copy.Click
        'Put the selected text into the clipboard.
        Try
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception
            ' Ignore any exceptions
        End Try
    End Sub

    Private Sub ctsmi_Paste_Click(sender As Object, e As EventArgs) Handles ctsmi_Paste.Click
        'Paste the contents of the clipboard into the text box.
        Try
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText()
        Catch ex As Exception
            ' If error, then no text in clipboard to paste. Ignore error.
        End Try
    End Sub

    Private Sub cms_CopyPaste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_CopyPaste.Opening
        ' When the context menu is opening, save the control that owns the context menu for future copy or paste
        LastTextField = cms_CopyPaste.SourceControl
    End Sub

    Private Sub LinkNameTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles LinkNameTextBox.KeyDown

        Select Case e.KeyData
            Case Keys.Enter
                ' PerformClick raises Click only while Save is enabled, so Enter with a blank
                ' field does nothing. KeyData includes modifiers, so Shift+Enter is not caught.
                btn_Save.PerformClick()
            Case Keys.Escape
                btn_Cancel.PerformClick()
        End Select

    End Sub

    Private Sub LinkURLTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles LinkURLTextBox.KeyDown

        ' Same keys as the name box. Both buttons have TabStop off, so these handlers are the
        ' keyboard route to Save and Cancel.
        Select Case e.KeyData
            Case Keys.Enter
                btn_Save.PerformClick()
            Case Keys.Escape
                btn_Cancel.PerformClick()
        End Select

    End Sub
End Class
