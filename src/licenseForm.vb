''' <summary>
''' Cancel button closes the dialog, returning DialogResult.Cancel to the caller.
''' </summary>
Public Class licenseForm

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
