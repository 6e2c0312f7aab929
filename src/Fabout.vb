''' <summary>
''' Shows the about window, filling AboutText with lAbout when it loads.
''' </summary>
Public Class Fabout

    Private Sub Fabout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AboutText.Text = lAbout
    End Sub
End Class
