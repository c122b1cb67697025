''' <summary>
''' Computes local gravity and its uncertainty from the site's latitude and elevation, using the
''' formula shown in Label3. It starts with the values held in PressureForm.TP. When the window is
''' first shown, it grows from MinimumSize to its designed size in a short animation. Editing any
''' input blanks the result boxes until Button1 recalculates them. OK copies whatever the result
''' boxes hold into frmGravity.
''' </summary>
Public Class frmGravityCalc
    Public StartSize As Size
    Public FullSize As Size
    ' The client size of the design, read before the window exists: Mono then draws a caption
    ' and a border that the form's Size leaves no room for.
    Private designedClientSize As Size

    Public Sub New()
        InitializeComponent()
        ' This is read right after InitializeComponent, while ClientSize still equals the designed
        ' value, so Shown can rebuild the full window size from it.
        designedClientSize = Me.ClientSize
    End Sub
    Private Sub frmGravityCalc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        StartSize = Me.MinimumSize
        ' The designed client area and the frame the window has (on .NET this is MaximumSize).
        FullSize = designedClientSize + Me.Size - Me.ClientSize
        Me.MaximumSize = FullSize

        'animates the size increase of the form
        Dim sizeDelta As Size = FullSize - StartSize
        Me.Size = StartSize
        ' i takes 21 values from 0 to 100, so the last pass sets exactly FullSize. The sleep falls
        ' from about 12 ms to 0, which makes the growth speed up toward the end.
        For i As Integer = 0 To 100 Step 5

            Me.Size = New Size(Me.StartSize.Width + ((i / 100) * sizeDelta.Width), Me.StartSize.Height + ((i / 100) * sizeDelta.Height))
            Me.Refresh()
            'this sleeps the thread so that the nice animation effects noticed
            System.Threading.Thread.Sleep((100 - i) / 8)
        Next
        txtLatitude.Focus()
    End Sub

    Private Sub frmGravityCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblplusminus.Text = Chr(177)
        lblmpers.Text = "m/s" + Chr(178)
        ' The inputs must be set before the results, because each change fires txtTextChanged,
        ' which blanks txtGrav and txtGravUnc.
        txtLatitude.Text = "0"
        txtElevation.Text = "0"
        txtLatitudeUnc.Text = "0"
        txtElevationUnc.Text = "0"
        txtGrav.Text = NumStr(PressureForm.TP.Gravity, 7)
        txtGravUnc.Text = NumStr(PressureForm.TP.GravityUnc, 2)
        Label1.Text = "The pressure developed by a dead-weight tester is directly related to the gravity value where it is used.  It is therefore important to ensure the uncertainty in the gravity value is appropriate to the accuracy level of work being carried out. A gravity value can be obtained from a government geoscience organisation (www.ga.gov.au in Australia).  " + vbCr + "The most accurate determination can be achieved from having the gravity measured at your site (<1ppm). " + vbCr + "For a more convenient determination  an equation relating gravity to latitude and elevation of the site gives a good approximation.  The calculated value is generally accepted to be within 50 ppm with good data on the site location. Google maps may be useful for location data."
        Label2.Text = "The equation recommended by the International Association for Geodesy is given by:"
        Label3.Text = "g = 9.7803184 {1+0.0053024 sin" + Chr(178) + "(" + Chr(216) + ") - 0.0000059 sin" + Chr(178) + "(2" + Chr(216) + ")} - 0.000003086" + Chr(215) + " h"
        Label12.Text = "where " + Chr(216) + " is the latitude for the site in radians (1 deg = 0.01745329 radians) and h is the height above sea level in m. " + Chr(13) + Chr(13) + "Enter data here to use this calculation: "
        Label5.Text = "Deg  " + Chr(177)
        Label6.Text = "m      " + Chr(177)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    'code for calculating gravity based on International Association of Geodesy
    'http://en.wikipedia.org/wiki/stardard_gravity
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Grav, Unc, LatitudeUncerFun, ElevationUncerFun As Double
        ' Blank latitude or elevation makes the click do nothing, while blank uncertainties count
        ' as zero.
        If txtLatitude.Text = "" Or txtElevation.Text = "" Then Exit Sub
        If txtElevationUnc.Text = "" Then txtElevationUnc.Text = "0"
        If txtLatitudeUnc.Text = "" Then txtLatitudeUnc.Text = "0"
        ' Only 0 to 90 is accepted, so southern sites are entered as positive values; the formula
        ' squares the sines, so the sign would not matter.
        If IsNumeric(txtLatitude.Text) = False Or Val(txtLatitude.Text) > 90 Or Val(txtLatitude.Text) < 0 Then
            MsgBox("Latitude must be a number between 0 and 90")
            Exit Sub
        End If
        If IsNumeric(txtElevation.Text) = False Or Val(txtElevation.Text) < 0 Then
            MsgBox("Elevation must be a posative number")
            Exit Sub
        End If
        Dim Lat As Double = Val(txtLatitude.Text) * Math.PI / 180
        ' For example, latitude 0 and elevation 0 give 9.7803184. Latitude 90 gives 9.7803184 ×
        ' 1.0053024 ≈ 9.8321776. Each 1000 m of elevation subtracts 0.003086.
        Grav = 9.7803184 * (1 + 0.0053024 * Math.Sin(Lat) ^ 2 - 0.0000059 * Math.Sin(2 * Lat) ^ 2) - 0.000003086 * Val(txtElevation.Text) 'Math.Sin (latitude in rads) 
        Dim LatUnc As Double = (Val(txtLatitudeUnc.Text) * Math.PI / 180) 'Math.Sin (latitude in rads) first order partial derivative wrto latitude
        ' The constant equals 2 × 9.7803184 × 0.0053024, which is the derivative of the sin² term
        ' with respect to latitude in radians. Multiplying it by the latitude uncertainty in
        ' radians gives that term's share of the gravity uncertainty.
        LatitudeUncerFun = 0.10371832056832 * Math.Sin(Lat) * Math.Cos(Lat) * LatUnc 'Math.Sin (latitude in rads) 
        ElevationUncerFun = Val(txtElevationUnc.Text) * 0.000003086

        ' The latitude and elevation terms are combined in quadrature with a fixed 0.00049, so
        ' zero input uncertainties still give 0.00049.
        Unc = Math.Sqrt(((LatitudeUncerFun) ^ 2) + (ElevationUncerFun) ^ 2 + (0.00049) ^ 2)
        txtGrav.Text = NumStr(Grav, 7)
        txtGravUnc.Text = NumStr(Unc, 2)
    End Sub

    Private Sub txtTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLatitude.TextChanged, txtElevation.TextChanged, txtLatitudeUnc.TextChanged, txtElevationUnc.TextChanged
        ' Blanking the results keeps OK from passing on a value that no longer matches the inputs.
        txtGrav.Text = ""
        txtGravUnc.Text = ""
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The text is copied as it stands, blank or not, into the default instance of frmGravity.
        With frmGravity
            .txtGrav.Text = txtGrav.Text
            .txtGravUnc.Text = txtGravUnc.Text
        End With
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This opens the help file in the Resources folder beside the executable, at a fixed topic
        ' id.
        Help.ShowHelp(Me, Application.StartupPath + "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "80")
    End Sub

   
End Class
