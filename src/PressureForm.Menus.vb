' Handles the pressure form's menu items, help buttons, keyboard shortcuts and label events,
' passing most of the work to other members of the partial class such as updatePistonList, the
' import and export routines, and the TP object. The shared state read here is TP, which holds the
' current target, pressure and uncertainty components, together with the selected tab of
' TargetContrlPnl, which decides whether the weight-stack or instrument fields apply. Ctrl+C
' builds one row with testPoints' columns from the current values and puts its tab-joined text on
' the clipboard. The demo loader merges standard balances into the user's data file by certificate
' number and then refreshes the piston list.
Imports System.Linq
Imports System.Xml.Linq

Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    '********************************************************************
    ' Handlers (methods which are called by something else, namely Windows)
    '********************************************************************

    Public Class WeightBox
        Inherits Label

        ''' <summary>
        ''' AutoSize is turned off, so whoever creates a WeightBox must set its size; the text is
        ''' white and centred in the box.
        ''' </summary>
        Public Sub New()
            With Me
                .ForeColor = Color.White
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .Font = New Font("Microsoft Sans Serif", 8)
            End With
        End Sub
    End Class

    ' Change the uncertainty display font to bold as soon as something's happened
    Private Sub lblUnc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUnc.TextChanged
        ' Zero uncertainty shows a bold "0.00" only when the target is also zero and the
        ' weight-stack tab is not selected; otherwise it shows a plain "-". Setting Text here
        ' raises this event once more, but that pass assigns the same text, so it goes no further.
        If TP.Uncertainty = 0 Then
            If TP.Target = 0 And TargetContrlPnl.SelectedTab IsNot WeightStackPnl Then
                lblUnc.Text = "0.00"
                lblUnc.Font = New Font(lblUnc.Font, FontStyle.Bold)
            Else
                lblUnc.Text = "-"
                lblUnc.Font = New Font(lblUnc.Font, FontStyle.Regular)
            End If
        Else
            ' A non-zero uncertainty keeps whatever text was set elsewhere and is only made bold.
            lblUnc.Font = New Font(lblUnc.Font, FontStyle.Bold)
        End If
    End Sub

    Private Sub AboutMivoLinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMivoLinToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ContactInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactInformationToolStripMenuItem.Click
        frmContact.ShowDialog()
    End Sub

    Private Sub HelpPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadToolStripMenuItem.Click, TemperatureToolStripMenuItem.Click, CalculationDescriptionToolStripMenuItem.Click
        ' Each item's Tag names its help page in the resources.
        HelpForm.ShowHelp(CStr(DirectCast(sender, ToolStripMenuItem).Tag))
        ' ShowHelp loads the page first, and the dialog then opens modally, owned by this form.
        HelpForm.ShowDialog(Me)
    End Sub

    Private Sub hideObs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hideObs.CheckedChanged
        ' Rebuilds the piston list whenever the hideObs box changes, so its filter takes effect at
        ' once.
        updatePistonList()
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click
        ' Opens the compiled help file from the Resources folder under the start-up path, at its
        ' default page.
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm")
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The shell opens the web address in the default browser.
        System.Diagnostics.Process.Start("www.vendor.example")
    End Sub

    Private Sub CustomUnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomUnitsToolStripMenuItem.Click
        ExportUnitsFile()
    End Sub

    Private Sub CustomUnitsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomUnitsToolStripMenuItem1.Click
        ImportUnitsFile()
    End Sub

    Private Sub DeadWeightTesterDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadWeightTesterDataToolStripMenuItem.Click
        ExportCALVETOFile()
    End Sub

    Private Sub cboOnOffNominal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOnOffNominal.SelectedIndexChanged
        ' Index 0 shows the tolerance label and box; every other index, including -1 when nothing
        ' is selected, hides them.
        If cboOnOffNominal.SelectedIndex = 0 Then
            lbltol.Visible = True
            txtOffNominalTolerance.Visible = True
        Else
            lbltol.Visible = False
            txtOffNominalTolerance.Visible = False
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Each help button opens the help file at a fixed topic id, which must exist in
        ' mivolinhlp.chm.
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "130")
    End Sub

    Private Sub uncHlpBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uncHlpBtn.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "120")
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "90")
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "110")
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "80")
    End Sub

    Private Sub unitsHlpBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitsHlpBtn.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "140")
    End Sub

    Private Sub PressureForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Ctrl+A acts like the Add Point button, but only while that button is enabled.
            If e.Control And e.KeyCode = Keys.A Then
                If AddPoint.Enabled = True Then AddPoint_Click(sender, e)
            ElseIf e.Control And e.KeyCode = Keys.C Then
                If AddPoint.Enabled = True Then
                    Dim setDataObject As New DataObject()
                    Dim objRow As DataRow
                    Dim dtsource As DataTable

                    ' Copying and then clearing keeps testPoints' columns without its rows, so the
                    ' new row has the table's layout. A column name missing from testPoints
                    ' throws, and the Catch below reports it.
                    dtsource = testPoints.Copy
                    dtsource.Clear()
                    objRow = dtsource.NewRow()
                    ' The weight-stack tab has no target, so a dash is copied in its place.
                    If TargetContrlPnl.SelectedTab Is WeightStackPnl Then
                        objRow("Target Pressure") = "-"
                    Else
                        objRow("Target Pressure") = TP.Target
                    End If
                    ' Pressure is formatted by NumStr with argument 6 and uncertainty with
                    ' argument 2.
                    objRow("Calculated Pressure") = NumStr(TP.Pressure, 6)
                    objRow("Uncertainty") = NumStr(TP.Uncertainty, 2)
                    objRow("Units") = lblUnits.Text
                    objRow("Conversion Factor") = TP.UnitFactor
                    objRow("Weights Loaded") = TP.Code
                    objRow("Trim Mass (g)") = TP.TrimMass
                    objRow("Gravity (m/s²)") = TP.Gravity
                    objRow("Gravity Uncert (m/s²)") = TP.GravityUnc
                    objRow("Temperature (ºC)") = TP.Temperature
                    objRow("Temperature Uncert (ºC)") = TP.TempUnc
                    objRow("Head (mm)") = TP.Head
                    objRow("Head Uncert (mm)") = TP.HeadUnc
                    ' An empty piston or weight-set selection makes SelectedItem Nothing, and the
                    ' resulting exception ends in the message box.
                    objRow("Piston") = cboModelRange.SelectedItem.ToString
                    objRow("Weight Set") = cboWeightSet.SelectedItem.ToString
                    objRow("Certificate") = getSelectedDWT.CertNo
                    objRow("Test Medium") = cboFluid.Text
                    ' Instrument fields are filled only on the IntrPnl tab; on other tabs they get
                    ' zeros and "N/A".
                    If TargetContrlPnl.SelectedTab.Name = "IntrPnl" Then
                        objRow("Repeatability") = txtRepeatability.Text
                        objRow("Instr. Type") = cboGaugeIndicator.Text
                        objRow("Resolution") = txtResolution.Text
                        objRow("On/Off Nominal") = cboOnOffNominal.Text
                    Else
                        objRow("Repeatability") = 0
                        objRow("Instr. Type") = "N/A"
                        objRow("Resolution") = 0
                        objRow("On/Off Nominal") = "N/A"
                    End If
                    dtsource.Rows.Add(objRow)

                    ' Each pass re-reads the text gathered so far and appends one value plus a
                    ' tab, so the result is tab-separated with a trailing tab, for example "10" &
                    ' Tab & "-" & Tab & ... .
                    For Each dFieldValue As Object In objRow.ItemArray
                        setDataObject.SetText(setDataObject.GetText() & CType(dFieldValue, String) & ControlChars.Tab)
                    Next

                    setDataObject.SetData(objRow.ItemArray.ToString.GetType, objRow.ItemArray.ToString)
                    If Not setDataObject Is Nothing Then
                        My.Computer.Clipboard.SetDataObject(setDataObject)
                    End If
                    ' Suppressing the key press keeps Ctrl+C from also reaching the focused
                    ' control.
                    e.SuppressKeyPress = True
                End If
            End If
        Catch ex As Exception
            ' Any exception in either shortcut is shown here. For Ctrl+C this happens before the
            ' clipboard call, so the clipboard is left unchanged.
            MsgBox("The point could not be added or copied. Error: " & ex.Message)
        End Try
    End Sub

    Private Sub TBhlpBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBhlpBtn.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "150")
    End Sub

    Private Sub LoadDemoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadDemoToolStripMenuItem.Click
        ' Propagates all of the DWTs in the standard data file to the user's data file (to provide DWTs for demonstration)
        Dim standardCol = (From pB In Me.standardData.Descendants(XName.Get("pressurebalance"))
                           Select pB).ToList
        ' The user file is read fresh from disk, so standardData is only the source and the file
        ' on disk is the target.
        Dim userFile = XDocument.Load(calvetoFilePath)
        For Each item In standardCol
            ' XElement's copy constructor gives a deep copy, so adding it to the user file leaves
            ' standardData unchanged.
            Dim newCert = New XElement(item)
            Dim exists As Boolean = False
            ' The user file's balances are queried again for each standard entry, so balances
            ' added earlier in this loop are also checked. A certificate number that appears twice
            ' in the standard data is therefore added only once.
            For Each upper In (From uC In userFile.Descendants(XName.Get("pressurebalance"))
                               Select uC)
                ' Value reads the first certNo under each balance.
                If upper.Descendants(XName.Get("certNo")).Value = newCert.Descendants(XName.Get("certNo")).Value Then
                    exists = True
                End If
            Next
            If exists = False Then userFile.Root.Add(newCert)
        Next
        ' The merged file is saved before the list is rebuilt, so updatePistonList can show the
        ' new balances.
        userFile.Save(calvetoFilePath)

        updatePistonList()
    End Sub

    Private Sub multiKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles maxP.KeyPress, minP.KeyPress, incrP.KeyPress
        ' Only Enter is handled; marking it handled keeps the default Enter processing from
        ' running.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Dim senderEntry As TextBox = DirectCast(sender, TextBox)
            If IsNumeric(senderEntry.Text) Then 'if it is a number
                ' Numeric text is normalised through Double, so "05.50" becomes "5.5" in the
                ' current culture; other text is left as typed.
                senderEntry.Text = CDbl(senderEntry.Text).ToString
            End If
            ' Selecting all lets the next entry replace the value.
            senderEntry.SelectAll()
        End If
    End Sub

    Private Sub lblUnc_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUnc.MouseHover
        ' The tooltip is set only for a positive uncertainty; otherwise the previous tooltip stays
        ' in place.
        If TP.Uncertainty > 0 Then
            Dim reference, environment, instrument As String
            reference = RoundToSignificantDigits(TP.RefUnc, 2).ToString + " " + cboUnits.Text
            environment = RoundToSignificantDigits(TP.EnvUnc, 2).ToString + " " + cboUnits.Text
            instrument = RoundToSignificantDigits(TP.InstrUnc, 2).ToString + " " + cboUnits.Text
            ' The instrument part applies only on the IntrPnl tab.
            If TargetContrlPnl.SelectedTab.Name <> "IntrPnl" Then instrument = "N/A"
            ToolTip1.SetToolTip(lblUnc, "Main Components: (added in quadrature)" + vbCr +
                                "Reference (excl. environment): " + reference + vbCr +
                                "Environment: " + environment + vbCr +
                                "Resolution/Repeatability of Device Under Test: " + instrument)
        End If
    End Sub

    ''' <summary>
    ''' The scale moves d into the range [0.1, 1), so rounding to digits decimals keeps digits
    ''' significant figures. For example, with d = 0.012345 and digits = 2, Log10 gives -1.9, which
    ''' floors to -2, so the scale is 0.1. Then 0.12345 rounds to 0.12, and 0.12 times 0.1 is 0.012.
    ''' </summary>
    Public Function RoundToSignificantDigits(ByVal d As Double, ByVal digits As Integer) As Double
        ' Zero returns early because Log10(0) is negative infinity. Negative d gives NaN from
        ' Log10 and so a NaN result.
        If d = 0 Then Return d
        Dim scale As Double = Math.Pow(10, Math.Floor(Math.Log10(d)) + 1)
        ' Math.Round uses banker's rounding by default, so a midpoint such as 0.125 to 2 places
        ' gives 0.12.
        Return scale * Math.Round(d / scale, digits)
    End Function
End Class
