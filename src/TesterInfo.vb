''' <summary>
''' Dialog that shows the calibration data of the dead-weight tester, piston and weight set
''' currently selected on PressureForm, and lets the user change the piston's drift allowance. On
''' Shown it reads the three selections into fields, fills a read-only weight grid and the labels,
''' and fills multiUncertFrm when the uncertainty envelope isn't a single spec. Clicking the drift
''' link swaps the label for an up-down editor with tick and cross buttons. The tick writes the
''' value into the XML file at PressureForm.calvetoFilePath, reloads PressureForm's piston list,
''' re-reads the selected piston and recalculates PressureForm. The cross, leaving the editor or
''' closing the form discards the edit.
''' </summary>
Public Class TesterInfo
    Dim currentDWT As DWT
    Dim currentPist As Piston
    Dim currentWS As WeightSet

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TesterInfo_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        currentDWT = PressureForm.getSelectedDWT
        currentPist = PressureForm.getSelectedPiston
        currentWS = PressureForm.getSelectedWeightSet

        ' Build datatable for displaying weight table
        Dim wstable As New DataTable
        With wstable.Columns
            .Add("Weight ID")
            .Add("Marking")
            .Add("Nominal Press. " & vbCrLf & "(" & currentWS.units & ")")
            .Add("Mass" & vbCrLf & "(g)", Type.GetType("System.Decimal"))
            .Add("Mass Uncertainty" & vbCrLf & "(g)", Type.GetType("System.Decimal"))
        End With
        Dim showmarking As Boolean = True
        Dim newRow As DataRow
        For Each w As Weight In currentWS.Weights
            newRow = wstable.NewRow
            newRow("Weight ID") = w.ID
            newRow("Marking") = w.strID
            ' showmarking stays True only when every weight's marking matches its ID, and then the
            ' Marking column is dropped as redundant.
            If w.strID <> w.ID Then
                showmarking = False
            End If
            ' The weight's nominal pressure is scaled by the piston's NomPFactor, so the same
            ' weight set reads differently on different pistons.
            newRow("Nominal Press. " & vbCrLf & "(" & currentWS.units & ")") = NumStr(w.NomP * currentPist.NomPFactor, 2)
            newRow("Mass" & vbCrLf & "(g)") = NumStr(w.Mass, 6)
            ' A zero or negative mass uncertainty leaves the cell empty instead of showing 0.
            If w.MassUnc > 0.0 Then
                newRow("Mass Uncertainty" & vbCrLf & "(g)") = NumStr(w.MassUnc, 2)
            End If
            wstable.Rows.Add(newRow)
        Next
        If showmarking Then
            wstable.Columns.Remove("Marking")
        End If

        ' Format grid
        WSGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.Silver
        WSGrid.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        WSGrid.AutoGenerateColumns = True
        ' Columns are generated from wstable here, so the sort-mode loop below must run after
        ' DataSource is set.
        WSGrid.DataSource = wstable

        ' Prevent sorting
        For Each c As DataGridViewColumn In WSGrid.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Display DWT Data on table
        TesterSN.Text = currentDWT.SerialNumber
        Manu.Text = currentDWT.Manufacturer
        Model.Text = currentDWT.Model
        Fluid.Text = currentDWT.Fluid
        Cert.Text = currentDWT.CertNo
        ' Any certificate number containing "OBSOLETE" is shown in red as a warning.
        If InStr(Cert.Text, "OBSOLETE") > 0 Then
            Cert.ForeColor = Color.Red
        Else
            Cert.ForeColor = Color.Black
        End If
        CertDate.Text = currentDWT.CertDate.ToShortDateString

        ' Display Piston Data on table
        PistModel.Text = currentPist.ModelRange
        PistSN.Text = currentPist.SerialNumber
        RefLvl.Text = currentPist.ReferenceLevel
        wsSNlbl.Text = currentWS.SerialNumber
        DesignGrav.Text = currentPist.desgrav.ToString + " m/s²" ' can display more significant figures here
        If currentPist.AreaUnc <> 0 Then
            Azero.Text = NumStr(currentPist.Area, 6) & " +/- " & NumStr(currentPist.AreaUnc, 2) & " mm²"
        Else
            Azero.Text = NumStr(currentPist.Area, 6) & " mm²"
        End If
        If currentPist.MassUnc <> 0 Then
            pmassLbl.Text = NumStr(currentPist.Mass, 6) & " +/- " & NumStr(currentPist.MassUnc, 2) & " g"
        Else
            pmassLbl.Text = NumStr(currentPist.Mass, 6) & " g"
        End If
        If currentPist.MtarrUnc <> 0 Then
            Mtarr.Text = NumStr(currentPist.Mtarr, 3) & " +/- " & NumStr(currentPist.MtarrUnc, 2) & " g"
        Else
            Mtarr.Text = NumStr(currentPist.Mtarr, 6) & " g"
        End If
        If currentPist.DistUnc <> 0.0 Then
            ' The coefficient is given per pressure unit, so it is multiplied by the unit
            ' conversion, while the pressures at 101 and 110 are divided by it.
            DistCoeff.Text = NumStr(currentPist.Dist * getUnitConversion(currentWS.units), 3) & " +/- " & NumStr(currentPist.DistUnc * getUnitConversion(currentWS.units), 2) & " per " & currentWS.units
        Else
            DistCoeff.Text = NumStr(currentPist.Dist * getUnitConversion(currentWS.units), 3) & " per " & currentWS.units
        End If
        drifttxt.Text = Format(currentPist.DriftAllowance, "0.0000") & "%  (change) "
        ' InStr is 1-based and LinkArea is 0-based, hence the -1. For "0.0020%  (change) " the "("
        ' is at position 10, so the link starts at index 9.
        drifttxt.LinkArea = New LinkArea(InStr(drifttxt.Text, "(change)") - 1, 10) ' refers to the link not the linkarea
        Tcoeff.Text = currentPist.TempC.ToString & " per ºC"

        ' Only an envelope with exactly one spec is shown inline. Zero or several specs fall
        ' through to the clickable label and the popup text.
        If currentPist.UncEnv.specList.Count < 2 And currentPist.UncEnv.specList.Count > 0 Then
            Uncert.Text = NumStr(currentPist.UncEnv.getFirstSpec.perc, 2) & "% of reading or " & NumStr(currentPist.UncEnv.getFirstSpec.abs / getUnitConversion(currentWS.units), 2) & " " & currentWS.units
            Uncert.ForeColor = Color.Black
            Uncert.Cursor = Cursors.Default
        Else
            Uncert.Text = "Click for details"
            Uncert.ForeColor = Color.Blue
            Uncert.Cursor = Cursors.Hand
            ' The popup text is cleared before appending, so showing the dialog again doesn't
            ' repeat the lines.
            multiUncertFrm.uncertTxt.Text = ""
            For Each pt As UncEnvPoint In currentPist.UncEnv.specList ' write uncertainty envelope points
                multiUncertFrm.uncertTxt.Text = multiUncertFrm.uncertTxt.Text & NumStr(pt.min / getUnitConversion(currentWS.units), 6) & " to " & NumStr(pt.max / getUnitConversion(currentWS.units), 6) & " " & currentWS.units & ": " & pt.perc & "% of reading or " & NumStr(pt.abs / getUnitConversion(currentWS.units), 2) & " " & currentWS.units & vbNewLine
            Next
        End If

        ' Display Weight Set Name
        wsNameLbl.Text = currentWS.SetName
    End Sub

    Private Sub Uncert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Uncert.Click
        ' Blue ForeColor, set at 106, marks the multi-spec case, so clicking a plain one-spec
        ' label does nothing.
        If Uncert.ForeColor = Color.Blue Then
            multiUncertFrm.StartPosition = FormStartPosition.Manual
            ' The popup opens over the label, in screen coordinates taken from the label's parent.
            multiUncertFrm.Location = Uncert.Parent.PointToScreen(Uncert.Location)
            multiUncertFrm.Show()
        End If
    End Sub

    Private Sub drifttxt_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles drifttxt.LinkClicked
        driftUpDown.Location = New Point(drifttxt.Location.X, drifttxt.Location.Y - 2)
        driftUpDown.Value = currentPist.DriftAllowance
        driftUpDown.Visible = True
        drifttxt.Visible = False
        percSymbol.Visible = True
        tick.Visible = True
        cross.Visible = True
    End Sub

    ''' <summary>
    ''' This one handler serves as cancel for leaving the editor, the cross and form closing. It
    ''' restores the label without saving anything.
    ''' </summary>
    Private Sub driftUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles driftUpDown.Leave, cross.Click, Me.FormClosing
        driftUpDown.Visible = False
        drifttxt.Visible = True
        percSymbol.Visible = False
        cross.Visible = False
        tick.Visible = False
    End Sub

    Private Sub driftUpDown_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles driftUpDown.VisibleChanged
        ' Focusing the editor when it appears lets its Leave event fire later and close the edit.
        If driftUpDown.Visible = True Then driftUpDown.Focus()
    End Sub

    Private Sub tick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tick.Click
        ' A negative entry is replaced by 0.002 before saving.
        If driftUpDown.Value < 0 Then driftUpDown.Value = 2.0E-03 ' replace a negative drift allowance with 0.002%

        ' Write drift uncertainty to aplfile
        Dim aplfile As XDocument = XDocument.Load(PressureForm.calvetoFilePath)
        ' The query selects the range elements named after the current piston's ModelRange, inside
        ' every pressurebalance whose first descendant certNo equals the tester's certificate
        ' number.
        Dim ranges = From d In aplfile...<pressurebalance> _
                     Where d...<certNo>.Value = currentDWT.CertNo _
                     From r In d...<range> _
                     Where r.@name = currentPist.ModelRange _
                     Select r
        Dim drift As New XElement("drift")
        drift.Value = driftUpDown.Value
        For Each st In ranges
            If st.@name = currentPist.ModelRange Then
                ' A range with no drift element gets a new one. Otherwise the value is written
                ' into its existing drift element.
                If st.Elements("drift").Count = 0 Then
                    st.Add(drift)
                Else
                    st.Elements("drift").Value = drift.Value
                End If
            End If
        Next
        ' The in-memory piston is updated as well as the file, before PressureForm rebuilds its
        ' list.
        currentPist.DriftAllowance = drift.Value
        aplfile.Save(PressureForm.calvetoFilePath)
        PressureForm.updatePistonList()

        'Update form.
        currentPist = PressureForm.getSelectedPiston
        drifttxt.Text = Format(currentPist.DriftAllowance, "0.0000") & "%  (change) "
        drifttxt.LinkArea = New LinkArea(InStr(drifttxt.Text, "(change)") - 1, 10) ' refers to the link not the linkarea
        driftUpDown.Visible = False
        drifttxt.Visible = True
        percSymbol.Visible = False
        cross.Visible = False
        tick.Visible = False
        ' The main form is recalculated so the new drift allowance takes effect there.
        PressureForm.ReCalcForm(sender, e)

    End Sub
End Class
