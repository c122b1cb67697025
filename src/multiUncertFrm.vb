''' <summary>
''' Shows a pop-up that hides itself five seconds after each activation, or sooner on a mouse press
''' on its panel, label or text box, or on lost focus; every path stops the shared timer.
''' </summary>
Public Class multiUncertFrm
    Dim tim As New Timer
    Private Sub multiUncertFrm_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        tim.Interval = 5000
        ' Removing before adding keeps exactly one Tick handler, however often the form is
        ' reactivated.
        RemoveHandler tim.Tick, AddressOf multiUncertFrm_Click
        AddHandler tim.Tick, AddressOf multiUncertFrm_Click
        tim.Start()
    End Sub

    Private Sub multiUncertFrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseDown, Label2.MouseDown, uncertTxt.MouseDown
        tim.Stop()
        Me.Hide()
    End Sub

    Private Sub multiUncertFrm_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        tim.Stop()
        Me.Hide()
    End Sub
End Class
