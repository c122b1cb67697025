<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test for each job of the program, through its own forms and handlers.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartsOnAFreshDataFolder()
        ' On a fresh data folder the registration form comes first and takes "Register Later",
        ' then the welcome form takes "OK", in the order TakeDialogs reports them.
        Dim f = Ui.Start(True, "Register Later", "OK")
        Assert.Equal({"prodRegistration: Product Registration", "firstUseFrm: Welcome"}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Dim data = XDocument.Load(Ui.DataFile)
                   ' Registering later writes today's date as the install date and the
                   ' registration state "trial"; the expired-trial test below works from this
                   ' date.
                   Assert.Equal(Today.ToShortDateString, data.Root.Element("installdate").Value)
                   Assert.Equal("trial", data.Root.Element("prodReg").Element("regcompleted").Value)
                   Assert.Equal("kPa", f.cboUnits.SelectedItem)
                   ' The factors are kPa per unit, as the psi test shows (1 psi = 6.894757293
                   ' kPa), so kPa itself is expected to have a factor of 1.
                   Assert.Equal(14, f.Units.Count)
                   Assert.Equal(0.24908891, f.Units("in water 4°C"))
                   ' With no tester loaded yet, the pressure panel is expected to stay disabled.
                   Assert.False(f.pnlPressure.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelWithNoTesterEndsTheProgram()
        Dim f = Ui.Start(True, "Register Later", "Cancel")
        Assert.Equal({"prodRegistration: Product Registration", "firstUseFrm: Welcome"}, Ui.TakeDialogs())
        ' Cancel on the welcome form with no tester disposes the main window.
        Assert.True(Ui.Run(Function() f.IsDisposed))
        ' The start goes no further once the window is gone.
        Assert.Equal(0, Ui.Run(Function() f.testPoints.Columns.Count))
    End Sub

    <Fact>
    Public Sub LoadDemoListsBothTestersPistons()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   ' The demo holds two testers, so the piston combo lists two entries and the
                   ' pressure panel becomes enabled.
                   Assert.Equal(2, f.cboModelRange.Items.Count)
                   Assert.True(f.pnlPressure.Enabled)
                   Assert.Equal("H1001", f.TestSN.Text)
                   Assert.Equal("Mineral Oil", f.cboFluid.Text)
                   Assert.Equal("bar", f.cboUnits.SelectedItem)
                   ' With no weight set chosen nothing is worked out.
                   f.cboWeightSet.SelectedIndex = -1
                   ' A selected index of -1 must clear TP.WeightSet rather than keep the last set;
                   ' index 0 is put back so the rest of the test has a set again.
                   Assert.Null(f.TP.WeightSet)
                   f.cboWeightSet.SelectedIndex = 0
                   ' Loading the demo again adds no second copy.
                   f.LoadDemoToolStripMenuItem.PerformClick()
                   ' The demo is matched against what is already loaded, so the data file still
                   ' holds exactly two pressurebalance elements.
                   Assert.Equal(2, XDocument.Load(Ui.DataFile).Descendants("pressurebalance").Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub TargetPressureFindsTheWeights()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.txtTarget.Text = "100"
                   f.ReCalcForm(f.txtTarget, EventArgs.Empty)
                   ' A target of 100 bar is met by weights 1, 3 and 4 with no trim, landing within
                   ' 0.5 of the target and leaving both warning labels empty.
                   Assert.Equal("1,3,4", f.lblCodeResult.Text)
                   Assert.Equal("0", f.lblTrimResult.Text)
                   Assert.InRange(CDbl(f.lblPressure.Text), 99.5, 100.5)
                   Assert.Equal("0.019 bar", f.lblUnc.Text)
                   Assert.Equal("", f.lblWarning1.Text & f.lblWarning2.Text)
                   ' Single requires exactly one ShapeContainer in the weights panel; it holds the
                   ' trim marker, hidden while the trim is 0.
                   Dim marker = f.WeightsPanel.Controls.OfType(Of Microsoft.VisualBasic.PowerPacks.ShapeContainer)().Single()
                   Assert.False(marker.Visible)
                   ' A trim mass shows its marker on top of the stack.
                   f.chkTrimMasses2.Checked = True
                   f.txtTolerance.Text = "0.001"
                   ' With trim masses allowed and the tolerance narrowed to 0.001, the extra 0.37
                   ' over the stack cannot be ignored, so a trim of 38.5 is found and the marker
                   ' becomes visible.
                   f.txtTarget.Text = "100.37"
                   f.ReCalcForm(f.txtTarget, EventArgs.Empty)
                   Assert.Equal("38.5", f.lblTrimResult.Text)
                   Assert.True(marker.Visible)
               End Sub)
    End Sub


    <Fact>
    Public Sub WeightStackCodeAndAClickOnAWeight()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.TargetContrlPnl.SelectedTab = f.WeightStackPnl
                   ' In weight-stack mode the code is typed rather than searched for; "1-3" is a
                   ' range, expanded to 1,2,3 as the Ctrl+C test shows, and gives about 130 bar.
                   f.txtCode.Text = "1-3"
                   f.ReCalcForm(f.txtCode, EventArgs.Empty)
                   Assert.InRange(CDbl(f.lblPressure.Text), 129.9, 130.1)
                   Dim five = f.WeightsPanel.Controls.OfType(Of PressureForm.WeightBox)().First(Function(b) b.Text = "5")
                   ' Clicking weight 5 appends it to the code as ",5", marks the box DarkRed and
                   ' adds about 10 bar: 130 becomes 140.
                   f.WeightClick(five, EventArgs.Empty)
                   Assert.Equal("1-3,5", f.txtCode.Text)
                   Assert.Equal(Color.DarkRed, five.BackColor)
                   Assert.InRange(CDbl(f.lblPressure.Text), 139.9, 140.1)
               End Sub)
    End Sub

    <Fact>
    Public Sub GaugePointCountsTheResolutionAndRepeatability()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.TargetContrlPnl.SelectedTab = f.IntrPnl
                   f.txtTargetGauge.Text = "50"
                   f.txtResolution.Text = "0.5"
                   f.txtRepeatability.Text = "0.2"
                   ' Resolution 0.5 beats repeatability 0.2, so 0.5 / 1.73 = 0.289017 is doubled
                   ' to 0.578035 and compared to six decimal places.
                   f.ReCalcForm(f.txtTargetGauge, EventArgs.Empty)
                   ' The larger of the two, as a rectangular distribution, at k=2.
                   Assert.Equal(2 * 0.5 / 1.73, f.TP.InstrUnc, 6)
                   ' The total uncertainty must exceed the instrument part alone, so the gauge
                   ' term is combined with the tester's own terms, and the label says the device
                   ' under test is included.
                   Assert.True(f.TP.Uncertainty > f.TP.InstrUnc)
                   Assert.Equal("95% confidence (k=2) incl. DUT", f.Label46.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MultipointGeneratesAndAddsTheBatch()
        Dim f = Ui.Demo()
        ' The grid's empty new-row placeholder is skipped, so only the typed or generated points
        ' in column 0 are compared, as strings.
        Dim points = Function() f.pointsList.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
        Ui.Run(Sub()
                   f.snglmultiBtn.PerformClick()
                   Assert.True(f.MultiPanel.Visible)
                   ' Multipoint mode shows the points panel and leaves two tabs; the weight-stack
                   ' tab comes back only when single mode returns.
                   Assert.Equal(2, f.TargetContrlPnl.TabPages.Count)
                   f.minP.Text = "50" : f.maxP.Text = "250" : f.incrP.Text = "100"
                   f.Generate.PerformClick()
                   ' From 50 to 250 in steps of 100: rising gives 50,150,250, falling reverses it,
                   ' and rise-fall goes up and back without repeating the top value 250.
                   Assert.Equal({"50", "150", "250"}, points())
                   f.Reset.PerformClick() : f.FallingRadio.Checked = True : f.Generate.PerformClick()
                   Assert.Equal({"250", "150", "50"}, points())
                   f.Reset.PerformClick() : f.RiseFallRadio.Checked = True : f.Generate.PerformClick()
                   Assert.Equal({"50", "150", "250", "150", "50"}, points())
                   ' A step of a tenth lists the values typed, up to the maximum.
                   f.Reset.PerformClick() : f.RisingRadio.Checked = True
                   ' Adding 0.1 three times in Double gives 0.30000000000000004, which is above
                   ' 0.3, so the list is expected to include the maximum and show each value as
                   ' typed.
                   f.minP.Text = "0" : f.maxP.Text = "0.3" : f.incrP.Text = "0.1"
                   f.Generate.PerformClick()
                   Assert.Equal({"0", "0.1", "0.2", "0.3"}, points())
                   ' A click on the header, or the menu below the rows, touches no point.
                   GetType(PressureForm).GetMethod("pointsList_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.pointsList, New DataGridViewCellEventArgs(0, -1)})
                   ' The menu opens 5 pixels above the grid's bottom edge, below the last row, so
                   ' Insert and Delete have no row under them and must change nothing.
                   f.ContextMenuStrip1.Show(f.pointsList, New Point(5, f.pointsList.Height - 5))
                   f.InsertPointToolStripMenuItem.PerformClick()
                   f.DeletePointToolStripMenuItem.PerformClick()
                   f.ContextMenuStrip1.Close()
                   Assert.Equal({"0", "0.1", "0.2", "0.3"}, points())
                   f.Reset.PerformClick()
                   ' With tolerance 0.05, three points are queued: 100, 250 and 100.37.
                   f.txtTolerance.Text = "0.05"
                   For Each p In {"100", "250", "100.37"}
                       f.pointsList.Rows.Add(p)
                   Next
               End Sub)
        ' The "Yes" is queued ahead of the click, because the message box about failed points
        ' opens during it and blocks until answered.
        Ui.Answer("Yes")
        Ui.Run(Sub() f.Button10.PerformClick())
        Assert.StartsWith("MsgBox: Some test points were unable to be calculated", Assert.Single(Ui.TakeDialogs()))
        Ui.Run(Sub()
                   ' Afterwards only the 100 point sits in the test table; row 1 (250) is coloured
                   ' red and row 2 (100.37) green.
                   Assert.Equal(1, f.testPoints.Rows.Count)
                   Assert.Equal("100", f.testPoints.Rows(0)("Target Pressure"))
                   Assert.Equal(Color.Red, f.pointsList.Rows(1).Cells(0).Style.ForeColor)
                   Assert.Equal(Color.Green, f.pointsList.Rows(2).Cells(0).Style.ForeColor)
                   f.snglmultiBtn.PerformClick()
                   ' Back in single mode the weight-stack tab is again the second tab page.
                   Assert.Equal("WeightStackPnl", f.TargetContrlPnl.TabPages(1).Name)
               End Sub)
    End Sub

    <Fact>
    Public Sub CtrlCCopiesTheCurrentPoint()
        Dim f = Ui.Demo()
        Dim ctrlC = Function()
                        Dim key As New KeyEventArgs(Keys.Control Or Keys.C)
                        ' OnKeyDown is protected, so it is reached through reflection on the form
                        ' itself; Handled being true shows the form took Ctrl+C rather than
                        ' passing it on.
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {key})
                        Assert.True(key.Handled)
                        Return Clipboard.GetText()
                    End Function
        Ui.Run(Sub()
                   f.txtTarget.Text = "57.3"
                   f.ReCalcForm(f.txtTarget, EventArgs.Empty)
                   f.txtTarget.Focus()
                   f.txtTarget.SelectAll()
                   ' The copied line is tab-separated: target, pressure, uncertainty, unit, then
                   ' the weights, here 57.3 reached as 57.4925 bar with weights 3,4,6,7,10.
                   Assert.StartsWith("57.3" & vbTab & "57.4925" & vbTab & "0.011" & vbTab & "bar" & vbTab & "3,4,6,7,10" & vbTab, ctrlC())
                   f.TargetContrlPnl.SelectedTab = f.WeightStackPnl
                   f.txtCode.Text = "1-3"
                   f.ReCalcForm(f.txtCode, EventArgs.Empty)
                   ' In weight-stack mode there is no target, so "-" fills that column, and the
                   ' range "1-3" is copied expanded as 1,2,3 with 129.978 bar.
                   Assert.StartsWith("-" & vbTab & "129.978" & vbTab & "0.025" & vbTab & "bar" & vbTab & "1,2,3" & vbTab, ctrlC())
               End Sub)
    End Sub

    <Fact>
    Public Sub TestBuilderRowsAndColumnOptions()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   For Each t In {"20", "100", "150"}
                       f.txtTarget.Text = t
                       f.AddPoint.PerformClick()
                   Next
                   ' Each AddPoint click adds a row to the form's testPoints table, which the test
                   ' builder grid shows and TBmemoryLbl counts.
                   Dim tb = Ui.Forms.TestBuilder
                   Dim shown = Function() tb.testGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Target Pressure").Value)).ToArray()
                   Dim points = Function() f.testPoints.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Target Pressure"))).ToArray()
                   Assert.Equal({"20", "100", "150"}, shown())
                   Assert.Equal("3", f.TBmemoryLbl.Text)
                   Assert.False(tb.emptylbl.Visible)
                   tb.testGrid.ClearSelection()
                   ' Moving the third row (150) up swaps it with 100, and the selection follows
                   ' it, so the delete that comes next removes 150 and leaves 20 and 100.
                   tb.testGrid.Rows(2).Selected = True
                   tb.MoveUpToolStripMenuItem.PerformClick()
                   Assert.Equal({"20", "150", "100"}, shown())
                   tb.DeleteSelectedPointToolStripMenuItem.PerformClick()
                   Assert.Equal({"20", "100"}, points())
                   Assert.Equal({"20", "100"}, shown())
                   Assert.Equal("2", f.TBmemoryLbl.Text)
                   Ui.Forms.TBoptions.Show(tb)
                   Dim options = DirectCast(Ui.Forms.TBoptions.TBoptionsGrid.DataSource, DataTable)
                   ' Column 0 of the options table holds the column name and column 1 whether it
                   ' is shown; unticking Certificate must hide the grid column and be written as
                   ' "False" to the data file.
                   options.Rows.Cast(Of DataRow)().First(Function(r) CStr(r(0)) = "Certificate")(1) = False
                   Ui.Forms.TBoptions.OK_Button.PerformClick()
                   Assert.False(tb.testGrid.Columns("Certificate").Visible)
                   Assert.Equal("False", XDocument.Load(Ui.DataFile).Descendants("column").First(Function(c) c.Element("colName").Value = "Certificate").Element("colShow").Value)
                   ' Clearing all points empties both the grid and the table, and the memory label
                   ' reads "Empty" rather than "0".
                   tb.ClearAllPointsToolStripMenuItem.PerformClick()
                   Assert.Empty(shown())
                   Assert.Empty(points())
                   Assert.Equal("Empty", f.TBmemoryLbl.Text)
                   Assert.True(tb.emptylbl.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAUnitAndACustomUnit()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.cboUnits.SelectedItem = "psi"
                   ' Choosing psi sets the conversion label, the unit label and TP.UnitFactor from
                   ' the same kPa factor.
                   Assert.Equal("1 psi = 6.894757293 kPa", f.lblConversion.Text)
                   Assert.Equal("psi", f.lblUnits.Text)
                   Assert.Equal(6.894757293, f.TP.UnitFactor)
                   Dim u = Ui.Forms.frmUserUnit
                   u.Show()
                   u.txtUnitname.Text = "hand"
                   ' "2,500.5" is read with its group separator as 2500.5, yet the data file keeps
                   ' the text as typed; the new unit gets " (custom)" added to its name and is
                   ' selected at once.
                   u.txtConversion.Text = "2,500.5"
                   u.btnAdd.PerformClick()
                   Assert.Equal(2500.5, f.Units("hand (custom)"))
                   Assert.Equal("hand (custom)", f.cboUnits.SelectedItem)
                   Assert.Equal("2,500.5", XDocument.Load(Ui.DataFile).Root.Element("units").Element("unitconversion").Element("Factor").Value)
                   ' Removed while it is selected, the combo falls back to its first unit.
                   u.UnitsGrid.Rows(0).Selected = True
                   u.DeleteUnit.PerformClick()
                   Assert.Equal(0, f.cboUnits.SelectedIndex)
                   Assert.False(f.Units.ContainsKey("hand (custom)"))
                   Assert.DoesNotContain("hand (custom)", f.cboUnits.Items.Cast(Of String)())
                   Assert.Empty(XDocument.Load(Ui.DataFile).Root.Element("units").Elements())
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportingCustomUnitsIntoATesterDataFile()
        Dim f = Ui.Demo()
        Dim file = Path.Combine(Ui.DataDir, "units.aplx")
        ' The import file holds one custom unit whose attribute already carries " (custom)" while
        ' its Unit element holds the bare name "halfbar".
        Call New XDocument(New XElement("aplxdata", New XElement("units", New XElement("unitconversion", New XAttribute("Unit", "halfbar (custom)"),
            New XElement("Unit", "halfbar"), New XElement("Factor", "50"), New XElement("Reference", "user defined"))))).Save(file)
        Ui.Answer(file)
        Ui.Run(Sub() f.CustomUnitsToolStripMenuItem1.PerformClick())
        ' The menu item opens one Open dialog, answered with the path of the units file.
        Assert.EndsWith(": Open", Assert.Single(Ui.TakeDialogs()))
        ' The units are read at the next start, under the name the units form gives them.
        f = Ui.Start(False, "Register Later")
        Assert.Equal({"prodRegistration: Product Registration"}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Assert.Equal(50.0, f.Units("halfbar (custom)"))
                   Dim data = XDocument.Load(Ui.DataFile)
                   ' Importing units must leave the demo weight sets' own units, bar and kPa,
                   ' unchanged.
                   Assert.Equal({"bar", "kPa"}, data.Descendants("weightset").Elements("units").Select(Function(x) x.Value))
                   Assert.Equal("halfbar", data.Root.Element("units").Element("unitconversion").Element("Unit").Value)
                   Dim u = Ui.Forms.frmUserUnit
                   u.Show()
                   u.UnitsGrid.Rows(0).Selected = True
                   u.DeleteUnit.PerformClick()
                   Assert.False(f.Units.ContainsKey("halfbar (custom)"))
                   Assert.Empty(XDocument.Load(Ui.DataFile).Root.Element("units").Elements())
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingGravityAndTheLatitudeFormula()
        Dim f = Ui.Demo()
        ' The pressure for weights 1 and 3 is taken first at the standard gravity 9.80665, for the
        ' ratio check at the end.
        Dim before = Ui.Run(Function()
                                f.TargetContrlPnl.SelectedTab = f.WeightStackPnl
                                f.txtCode.Text = "1,3"
                                f.ReCalcForm(f.txtCode, EventArgs.Empty)
                                Return CDbl(f.lblPressure.Text)
                            End Function)
        ' The gravity button opens the dialog, which grows to show its whole designed client area.
        Ui.Answer("Cancel")
        Ui.Run(Sub() f.btnGravity.PerformClick())
        Assert.Equal({"frmGravity: "}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   ' A new, never-shown frmGravity gives the designed client size to compare
                   ' against the one that was shown.
                   Using designed As New frmGravity()
                       Assert.Equal(designed.ClientSize, Ui.Forms.frmGravity.ClientSize)
                   End Using
               End Sub)
        Dim g = Ui.Run(Function()
                           Ui.Forms.frmGravity.Show()
                           Application.DoEvents()
                           Return Ui.Forms.frmGravity
                       End Function)
        ' A gravity without an uncertainty is refused whole, and the dialog stays open.
        Ui.Answer("OK")
        Ui.Run(Sub()
                   ' An empty uncertainty fails the whole entry: the message box appears and the
                   ' gravity stays at 9.80665.
                   g.txtGrav.Text = "9.8"
                   g.txtGravUnc.Text = ""
                   g.btnOK.PerformClick()
               End Sub)
        Assert.Equal({"MsgBox: Gravity and its uncertainty must be numbers"}, Ui.TakeDialogs())
        Assert.Equal(9.80665, Ui.Run(Function() f.TP.Gravity))
        ' More... opens the calculator, which grows until its buttons show.
        Ui.Answer("Cancel")
        Ui.Run(Sub() g.btnMore.PerformClick())
        Assert.Equal({"frmGravityCalc: "}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Using designed As New frmGravityCalc()
                       Assert.Equal(designed.ClientSize, Ui.Forms.frmGravityCalc.ClientSize)
                   End Using
                   Dim calc = Ui.Forms.frmGravityCalc
                   calc.Show()
                   calc.txtLatitude.Text = "45"
                   calc.txtElevation.Text = "100"
                   ' Latitude 45 and elevation 100 give 9.805882 with an uncertainty of 0.00049,
                   ' and OK copies the value back into the gravity dialog.
                   calc.Button1.PerformClick()
                   Assert.Equal("9.805882", calc.txtGrav.Text)
                   Assert.Equal("0.00049", calc.txtGravUnc.Text)
                   calc.btnOK.PerformClick()
                   Assert.Equal("9.805882", g.txtGrav.Text)
                   g.btnOK.PerformClick()
                   ' OK in the gravity dialog sets TP.Gravity and writes value and uncertainty
                   ' onto the gravity button.
                   Assert.Equal(9.805882, f.TP.Gravity)
                   Assert.StartsWith("9.805882 ± 0.00049", f.btnGravity.Text)
               End Sub)
        ' Manage > Gravity opens the dialog beside the button, and the pressure follows its OK.
        Ui.Answer("OK")
        Ui.Run(Sub() f.GravityToolStripMenuItem.PerformClick())
        Assert.Equal({"frmGravity: "}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   ' The dialog is placed 10 pixels up and left of the gravity button's top-left
                   ' corner, in screen coordinates.
                   Assert.Equal(f.btnGravity.PointToScreen(New Point(-10, -10)), Ui.Forms.frmGravity.Location)
                   ' Pressure scales with local gravity: before × 9.805882 / 9.80665, about before
                   ' × 0.999922, within a ratio of 0.00001.
                   Assert.InRange(CDbl(f.lblPressure.Text) / (before * 9.805882 / 9.80665), 0.99999, 1.00001)
               End Sub)
    End Sub

    <Fact>
    Public Sub TesterInformationAndANewDriftAllowance()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   Dim info = Ui.Forms.TesterInfo
                   info.Show()
                   Application.DoEvents()
                   Assert.Equal("H1001", info.TesterSN.Text)
                   Assert.Equal("DEMO-H-001", info.Cert.Text)
                   Assert.Equal("9.80650 +/- 0.00040 mm²", info.Azero.Text)
                   Assert.Equal("Click for details", info.Uncert.Text)
                   ' A drift allowance of 0.005 is confirmed by clicking tick, reaches the
                   ' selected piston and the range's drift element, and shows as "0.0050%".
                   info.driftUpDown.Value = 0.005D
                   Ui.Click(info.tick)
                   Assert.Equal(0.005, f.getSelectedPiston().DriftAllowance)
                   Assert.Equal("0.005", XDocument.Load(Ui.DataFile).Descendants("range").First().Element("drift").Value)
                   Assert.StartsWith("0.0050%", info.drifttxt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemovingATester()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   Dim manage = Ui.Forms.testerManage
                   manage.Show()
                   Assert.Equal(2, manage.existingGrid.Rows.Count)
                   manage.existingGrid.ClearSelection()
                   ' Deleting the second tester leaves only the hydraulic demo's certificate, and
                   ' the piston combo drops to one entry.
                   manage.existingGrid.Rows(1).Selected = True
                   manage.deleteBtn.PerformClick()
                   Assert.Equal(1, manage.existingGrid.Rows.Count)
                   Assert.Equal({"DEMO-H-001"}, XDocument.Load(Ui.DataFile).Descendants("certNo").Select(Function(c) c.Value))
                   Assert.Equal(1, f.cboModelRange.Items.Count)
               End Sub)
    End Sub

    ''' <summary>The demo hydraulic tester as a tester file, with another certificate and date.</summary>
    Private Shared Function TesterFile(ByVal certNo As String, ByVal certDate As String) As String
        ' The first tester in the freshly loaded demo data is edited in memory and saved as its
        ' own file; the loaded document is never saved, so the data file keeps its values.
        Dim tester = XDocument.Load(Ui.DataFile).Descendants("pressurebalance").First()
        tester.Element("certNo").Value = certNo
        tester.Element("certDate").Value = certDate
        Dim file = Path.Combine(Ui.DataDir, certNo & ".aplx")
        Call New XDocument(New XElement("aplxdata", tester)).Save(file)
        Return file
    End Function

    <Fact>
    Public Sub ImportingTesterFilesMarksTheOlderObsolete()
        Dim f = Ui.Demo()
        ' Cancel on a tester of the same certificate date imports nothing.
        Dim sameDate = TesterFile("SAME-1", XDocument.Load(Ui.DataFile).Descendants("certDate").First().Value)
        Ui.Answer("Cancel")
        ' A tester with the same certificate date as the loaded one raises a message box; Cancel
        ' returns False and the data still holds two testers.
        Assert.False(Ui.Run(Function() f.ImportCALVETOFile(sameDate, True)))
        Assert.StartsWith("MsgBox: This file contains a tester that is already loaded", Assert.Single(Ui.TakeDialogs()))
        Assert.Equal(2, XDocument.Load(Ui.DataFile).Descendants("pressurebalance").Count)
        Ui.Run(Sub()
                   ' A newer certificate of a loaded tester is added and the loaded one marked obsolete;
                   ' an older one is added marked obsolete itself.
                   Assert.True(f.ImportCALVETOFile(TesterFile("NEW-1", "2027-01-10"), False))
                   Assert.True(f.ImportCALVETOFile(TesterFile("OLD-1", "2020-01-10"), False))
                   Dim certs = XDocument.Load(Ui.DataFile).Descendants("certNo").Select(Function(c) c.Value).OrderBy(Function(c) c)
                   Assert.Equal({"DEMO-H-001 OBSOLETE", "DEMO-P-002", "NEW-1", "OLD-1 OBSOLETE"}, certs)
                   f.hideObs.Checked = True
                   ' With obsolete testers hidden, four testers less two obsolete ones leaves two
                   ' in the combo.
                   Assert.Equal(2, f.cboModelRange.Items.Count)
               End Sub)
    End Sub

    ''' <summary>A tester file in the older text format, with two weight sets.</summary>
    Private Shared Function OldTextFile() As String
        Dim file = Path.Combine(Ui.DataDir, "old.calveto")
        ' The older format puts one value on each line: tester fields, then "No More Pistons",
        ' weight sets each ending before the next "Weight Set" line, and "No More Weight Sets".
        IO.File.WriteAllLines(file, {"Piston 1", "Acme Gauges", "DW-60", "T-77", "9.80665", "-", "DW-60 Oil", "PS-77", "4.9033", "-",
                                     "500", "-", "0.000000004", "-", "-", "1", "CAL-77", "#03/16/2026#", "0.02", "0.1", "Piston base", "0.0000091", "Mineral Oil", "870",
                                     "No More Pistons", "Weight Set 1", "-", "Oil Set", "0", "1", "bar", "10", "60", "1", "-",
                                     "1", "20", "1000", "0.005", "2", "10", "500", "0.003",
                                     "Weight Set 2", "-", "Spare Set", "0", "1", "bar", "10", "60", "1", "-", "1", "20", "1000", "0.005", "No More Weight Sets"})
        Return file
    End Function

    <Fact>
    Public Sub ImportingTheOlderTextFormat()
        Dim f = Ui.Demo()
        Dim file = OldTextFile()
        Ui.Run(Sub()
                   Assert.True(f.ImportCALVETOFile(file, False))
                   f.updatePistonList()
                   ' The two demo testers plus the imported one make three entries, one with model
                   ' range "DW-60 Oil" and area 4.9033.
                   Assert.Equal(3, f.cboModelRange.Items.Count)
                   Assert.Contains(f.cboModelRange.Items.Cast(Of Piston)(), Function(p) p.ModelRange = "DW-60 Oil" AndAlso p.Area = 4.9033)
                   ' Each weight set keeps the design gravity.
                   Dim sets = XDocument.Load(Ui.DataFile).Descendants("pressurebalance").Single(Function(t) t.Element("certNo").Value = "CAL-77").Elements("weightset")
                   ' Each of the two imported weight sets gets 9.80665 as its design gravity.
                   Assert.Equal({"9.80665", "9.80665"}, sets.Select(Function(w) w.Element("desgrav").Value))
               End Sub)
        Assert.Empty(Ui.TakeDialogs())
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnExitAndReadBack()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.ImportCALVETOFile(OldTextFile(), False)
                   f.updatePistonList()
                   ' Index 2 is the imported tester and index 1 its spare weight set, neither
                   ' being the default first choice, so reading them back proves they were saved.
                   f.cboModelRange.SelectedIndex = 2
                   f.cboWeightSet.SelectedIndex = 1
                   f.txtTemperature.Text = "22.5"
                   f.ReCalcForm(f.txtTemperature, EventArgs.Empty)
               End Sub)
        ' The exit asks whether to keep the changed conditions; then the program starts again.
        Ui.Answer("Yes")
        ' The "Yes" answers the exit question about keeping the changed conditions; the restart
        ' must then bring back piston, weight set and temperature, the last as the Single 22.5.
        f = Ui.Start(False, "Register Later")
        Assert.Equal({"prodRegistration: Product Registration"}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Assert.Equal(2, f.cboModelRange.SelectedIndex)
                   Assert.Equal(1, f.cboWeightSet.SelectedIndex)
                   Assert.Equal("22.5", f.txtTemperature.Text)
                   Assert.Equal(22.5!, f.TP.Temperature)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationChecksTheFieldsAndIsSavedOffline()
        Ui.Start(True, "Register Later", "OK")
        Ui.TakeDialogs()
        Dim reg = Ui.Run(Function()
                             ' Setting the My.Forms default instance to Nothing makes the next
                             ' access create a new registration form, so it starts from its
                             ' opening state.
                             Ui.Forms.prodRegistration = Nothing
                             Dim r = Ui.Forms.prodRegistration
                             r.Show()
                             Assert.Equal("30 days of trial remaining", r.daysLeft.Text)
                             ' Registering with every field empty colours the fields PeachPuff and
                             ' shows the completion message.
                             r.regBtn.PerformClick()
                             Assert.Equal(Color.PeachPuff, r.fName.BackColor)
                             Assert.True(r.completeMsg.Visible)
                             r.fName.Text = "Ada" : r.lName.Text = "Lovelace" : r.orgName.Text = "Lab" : r.country.Text = "UK"
                             r.phoneNo.Text = "555-1234" : r.emailAdd.Text = "ada@lab.example"
                             r.regBtn.PerformClick()
                             ' Here only the phone number "555-1234" is refused while the other
                             ' fields turn back to white; the international form with "+" and
                             ' brackets is then accepted.
                             Assert.Equal(Color.PeachPuff, r.phoneNo.BackColor)
                             Assert.Equal(Color.White, r.fName.BackColor)
                             r.phoneNo.Text = "+44 (20) 7946 0000"
                             Return r
                         End Function)
        ' No mail server is here: the form's failure message, then the registration is kept.
        Ui.Answer("OK")
        ' Sending fails, so the form's failure message is shown, yet regcompleted becomes "true"
        ' and sentOK "False" in the data file.
        Ui.Run(Sub() reg.regBtn.PerformClick())
        Assert.StartsWith("MsgBox: Registration has failed", Assert.Single(Ui.TakeDialogs()))
        Dim saved = XDocument.Load(Ui.DataFile).Root.Element("prodReg")
        Assert.Equal("true", saved.Element("regcompleted").Value)
        Assert.Equal("False", saved.Element("sentOK").Value)
        ' A registered program starts without the form.
        Ui.Start(False, "OK")
        Assert.Equal({"firstUseFrm: Welcome"}, Ui.TakeDialogs())
    End Sub

    <Fact>
    Public Sub AnExpiredTrialEndsTheProgram()
        Ui.Start(True, "Register Later", "OK")
        Ui.TakeDialogs()
        Dim data = XDocument.Load(Ui.DataFile)
        ' An install date 40 days back exceeds the 30-day trial shown above.
        data.Root.Element("installdate").Value = Today.AddDays(-40).ToShortDateString
        data.Save(Ui.DataFile)
        Dim f = Ui.Start(False, "Cancel")
        Assert.Equal({"prodRegistration: Product Registration"}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Assert.True(f.IsDisposed)
                   Assert.Equal("The trial period has expired", Ui.Forms.prodRegistration.daysLeft.Text)
                   ' Once expired, "Register Later" is disabled, Cancel disposes the main window
                   ' and regcompleted stays "false".
                   Assert.False(Ui.Forms.prodRegistration.regLtr.Enabled)
               End Sub)
        Assert.Equal("false", XDocument.Load(Ui.DataFile).Descendants("regcompleted").Single().Value)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensEachHelpPage()
        Dim f = Ui.Demo()
        ' Each help item's Tag names a resource string, and that page must contain an h3 heading
        ' starting with the item's text, compared in lower case.
        For Each item In {f.CalculationDescriptionToolStripMenuItem, f.HeadToolStripMenuItem, f.TemperatureToolStripMenuItem}
            Ui.Answer("Close")
            Ui.Run(Sub() item.PerformClick())
            Assert.Equal({"HelpForm: Information:"}, Ui.TakeDialogs())
            ' Mono's browser has no engine to show it, so the page the item asks for is read here.
            Assert.Contains("<h3>" & item.Text.ToLower(), Global.MivoLin.My.Resources.ResourceManager.GetString(CStr(item.Tag)).ToLower())
        Next
        Ui.Answer("OK")
        Ui.Run(Sub() f.AboutMivoLinToolStripMenuItem.PerformClick())
        Ui.Answer("OK")
        Ui.Run(Sub() f.ContactInformationToolStripMenuItem.PerformClick())
        ' About and Contact each open one modal box, answered OK, in that order.
        Assert.Equal({"AboutBox1: About", "frmContact: Contact Information"}, Ui.TakeDialogs())
        ' The About box shows "Version " followed by the same string that VersionNumber gives.
        Assert.Equal("Version " & VersionNumber(), Ui.Run(Function() Ui.Forms.AboutBox1.LabelVersion.Text))
        ' Help > Help and the ? buttons open the help file beside the program.
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources", "mivolinhlp.chm")))
    End Sub

End Class
