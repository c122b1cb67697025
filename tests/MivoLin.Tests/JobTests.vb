<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test for each job of the program, through its own forms and handlers.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartsOnAFreshDataFolder()
        Dim f = Ui.Start(True, "Register Later", "OK")
        Assert.Equal({"prodRegistration: Product Registration", "firstUseFrm: Welcome"}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   Dim data = XDocument.Load(Ui.DataFile)
                   Assert.Equal(Today.ToShortDateString, data.Root.Element("installdate").Value)
                   Assert.Equal("trial", data.Root.Element("prodReg").Element("regcompleted").Value)
                   Assert.Equal("kPa", f.cboUnits.SelectedItem)
                   Assert.Equal(14, f.Units.Count)
                   Assert.Equal(0.24908891, f.Units("in water 4°C"))
                   Assert.False(f.pnlPressure.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadDemoListsBothTestersPistons()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   Assert.Equal(2, f.cboModelRange.Items.Count)
                   Assert.True(f.pnlPressure.Enabled)
                   Assert.Equal("H1001", f.TestSN.Text)
                   Assert.Equal("Mineral Oil", f.cboFluid.Text)
                   Assert.Equal("bar", f.cboUnits.SelectedItem)
                   ' Loading the demo again adds no second copy.
                   f.LoadDemoToolStripMenuItem.PerformClick()
                   Assert.Equal(2, XDocument.Load(Ui.DataFile).Descendants("pressurebalance").Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub TargetPressureFindsTheWeights()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.txtTarget.Text = "100"
                   f.ReCalcForm(f.txtTarget, EventArgs.Empty)
                   Assert.Equal("1,3,4", f.lblCodeResult.Text)
                   Assert.Equal("0", f.lblTrimResult.Text)
                   Assert.InRange(CDbl(f.lblPressure.Text), 99.5, 100.5)
                   Assert.Equal("0.019 bar", f.lblUnc.Text)
                   Assert.Equal("", f.lblWarning1.Text & f.lblWarning2.Text)
               End Sub)
    End Sub

End Class
