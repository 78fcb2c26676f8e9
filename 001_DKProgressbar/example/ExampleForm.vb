''' <summary>
''' Example: one DKProgressbar whose value a timer moves, so its label and fill change, with the
''' animation effect on.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Private WithEvents Bar As New DKProgressbar.DKProgressbar With {.Dock = DockStyle.Fill, .Value = 0, .BarEffectAnimation = True}
    Private WithEvents Ticker As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New()
        Text = "DKProgressbar example"
        ClientSize = New Size(400, 40)
        Controls.Add(Bar)
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        Bar.PerformValueStep(1)
    End Sub

    Private Sub Bar_BarValueMaxReached() Handles Bar.BarValueMaxReached
        Bar.Value = Bar.ValueMinimum
    End Sub

    Public Shared Sub Main()
        Application.Run(New ExampleForm)
    End Sub
End Class
