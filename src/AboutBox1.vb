Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is the one the main window sets for itself at start.
        LabelTitle.Text = PressureForm.Text
        LabelVersion.Text = "Version " & VersionNumber()
    End Sub

End Class
