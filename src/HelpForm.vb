' Shows an HTML help page, fetched by name from the resource strings, in an embedded browser, and
' sends any later link targets to explorer.exe instead. navCount counts finished navigations, so
' only the first load shows in the form. The form closes when it is clicked or on Leave.
Imports System.Text

Public Class HelpForm

    Private navCount As Integer

    Public Sub ShowHelp(ByVal FileName As String)
        helpHTML.DocumentText = My.Resources.ResourceManager.GetString(FileName)
    End Sub

    Private Sub HelpForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resets the count so the next help page loads in the form.
        navCount = 0
    End Sub

    Private Sub helpHTML_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles helpHTML.Navigating

        ' Until one navigation has finished, the count is zero and the page loads here.
        If navCount > 0 Then
            e.Cancel = True
            Dim newSite As String = e.Url.ToString()
            Shell("explorer.exe " + newSite, AppWinStyle.Hide)
        End If
    End Sub

    Private Sub helpHTML_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles helpHTML.Navigated
        navCount += 1
    End Sub

    Private Sub HelpForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        MyBase.Close()
    End Sub

    Private Sub HelpForm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        MyBase.Close()
    End Sub

End Class
