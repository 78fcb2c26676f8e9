Namespace My
    ' The application framework's start: frm_MainView is the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HelpDesk_Notes_V1.frm_MainView
        End Sub
    End Class
End Namespace
