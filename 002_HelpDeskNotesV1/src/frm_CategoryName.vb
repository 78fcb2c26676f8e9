Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class frm_CategoryName
    '-------------------------------------------------------------------------------------------
    'Form Load event to speed up form drawing
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()
        UseContextMenuStrips()
    End Sub

    '-------------------------------------------------------------------------------------------
    'Command button to end the edit of the "CategoryName" record.
    'Then close the form.
    'If Save button is clicked, Then set Dialogresult to OK
    Private Sub btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles btn_Save.Click
        Try
            ' The edit is committed before closing, so the caller sees the finished row once OK
            ' comes back.
            bs_Categorys.EndEditPulled()
            Me.Validate()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' On failure the dialog stays open with no result set.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------
    'Cancel button click event. Set Dialogresult to Cancel and close form
    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------------------
    'Enable disable save button depending on texibox being filled in
    Private Sub txtb_CategoryName_TextChanged(sender As Object, e As System.EventArgs) Handles txtb_CategoryName.TextChanged
        ' Only a truly empty box disables Save, so a name of spaces still enables it.
        If Me.txtb_CategoryName.Text <> "" Then
            Me.btn_Save.Enabled = True
        Else
            Me.btn_Save.Enabled = False
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    'Copy and Paste code
    'Copy text in the last active textbox to the clipboard 
    Private LastTextField As Control
    Private Sub ctsmi_Copy_Click(sender As Object, e As System.EventArgs) Handles ctsmi_Copy.Click
        Try
            ' With no selection, SetText gets an empty string and throws, which is swallowed here,
            ' as is a missing source control.
            Clipboard.SetText(CType(LastTextField, TextBoxBase).SelectedText)
        Catch ex As Exception

        End Try
    End Sub
    '-------------------------------------------------------------------------------------------
    'Paste text from the clipboard into the last active textbox
    Private Sub ctsmi_Paste_Click(sender As Object, e As System.EventArgs) Handles ctsmi_Paste.Click
        Try
            CType(LastTextField, TextBoxBase).SelectedText = Clipboard.GetText
        Catch ex As Exception

        End Try
    End Sub
    '-------------------------------------------------------------------------------------------
    'Set the last active control when needed
    Private Sub cms_CopyPaste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms_CopyPaste.Opening
        ' Copy and Paste act on whichever control opened the menu, captured here before either
        ' item can be clicked.
        LastTextField = Me.cms_CopyPaste.SourceControl
    End Sub

    '-------------------------------------------------------------------------------------------
    'KeyDown events for Save and cancel
    'Enter to Save
    'Esc to Cancel
    Private Sub txtb_CategoryName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtb_CategoryName.KeyDown

        ' KeyData includes modifier keys, so Shift+Enter or Ctrl+Escape match neither case.
        Select Case e.KeyData
            Case Keys.Enter
                ' PerformClick raises Click only when the button can be selected, so Enter does
                ' nothing while Save is disabled by an empty name.
                btn_Save.PerformClick()

            Case Keys.Escape
                btn_Cancel.PerformClick()

        End Select
    End Sub
End Class
