''' <summary>The rules that the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>A copy of the main window's point, worked out for a target on the target tab.</summary>
    Private Shared Function Point(ByVal f As PressureForm, ByVal target As Double, Optional ByVal tolerance As Single = 0.5, Optional ByVal trim As Boolean = False) As TestPoint
        ' The copy from f.TP.Clone() gets its target, tolerance and trim flag before RecalcPoint
        ' runs, so every call starts from the main window's point with just these three replaced.
        Dim tp As TestPoint = f.TP.Clone()
        tp.Target = target
        tp.Tolerance = tolerance
        tp.HaveTrimMasses = trim
        RecalcPoint(tp, 1)
        Return tp
    End Function

    <Fact>
    Public Sub RecalcPointRaisesItsAlarms()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   ' Hydraulic tester, 10 to 170 bar.
                   Assert.Equal("Target is below range for this piston/weight set", Point(f, 8).Alarm1)
                   ' 8 and 180 raise the range alarms while 9.5 and 178 do not, so each alarm edge
                   ' lies between those pairs, just outside the nominal 10 to 170.
                   Assert.Equal("", Point(f, 9.5).Alarm1)
                   Assert.Equal("Target is above range for this piston/weight set", Point(f, 180).Alarm1)
                   Assert.Equal("", Point(f, 178).Alarm1)
                   ' At a tolerance of 0.001 no plain stack reaches 100.37, so Alarm2 is set and
                   ' the code stays empty; with trim masses allowed, stack 1,3,4 plus 38.5 of trim
                   ' lands within 0.001 of it.
                   Dim none = Point(f, 100.37, 0.001)
                   Assert.Equal("No weight combination for this target/tolerance.", none.Alarm2)
                   Assert.Equal("", none.Code)
                   Dim trimmed = Point(f, 100.37, 0.001, True)
                   Assert.Equal("", trimmed.Alarm2)
                   Assert.Equal("1,3,4", trimmed.Code)
                   Assert.Equal(38.5!, trimmed.TrimMass)
                   Assert.InRange(trimmed.Pressure, 100.369, 100.371)
               End Sub)
    End Sub

    <Fact>
    Public Sub AVacuumTargetInvertsThePiston()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   f.cboModelRange.SelectedIndex = 1
                   ' On the second range a target of -50 shows the inverted label, keeps its
                   ' negative sign, and the pressure reached is within the tolerance of 1.
                   Dim vacuum = Point(f, -50, 1)
                   Assert.True(f.lblInverted.Visible)
                   Assert.Equal(-50.0, vacuum.Target)
                   Assert.InRange(vacuum.Pressure, -51.0, -49.0)
                   ' Only the effect on the label is wanted here, so the returned point is
                   ' dropped.
                   Point(f, 50, 1)
                   Assert.False(f.lblInverted.Visible)
                   ' With no stack for it, with or without trim masses, the target keeps its sign.
                   Assert.Equal(-50.37, Point(f, -50.37, 0.0001).Target)
                   Assert.Equal(-50.37, Point(f, -50.37, 0, True).Target)
                   ' The hydraulic piston cannot do vacuum and is not inverted.
                   f.cboModelRange.SelectedIndex = 0
                   Point(f, -50)
                   Assert.False(f.lblInverted.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCertifiedEnvelopeOrThePistonDataGiveTheReferenceUncertainty()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   ' With an envelope: 0.015 % of 10000 kPa, halved, at k=2, in bar.
                   Dim hydraulic = Point(f, 100)
                   Assert.InRange(hydraulic.RefUnc, 0.015, 0.0152)
                   ' A hundredfold area uncertainty leaves the hydraulic point's uncertainty
                   ' unchanged, so the piston data is not used while an envelope applies; on the
                   ' gas range the same change raises it more than tenfold.
                   f.getSelectedPiston().AreaUnc *= 100
                   Assert.Equal(hydraulic.Uncertainty, Point(f, 100).Uncertainty)
                   ' Without one, the area uncertainty of the piston counts.
                   f.cboModelRange.SelectedIndex = 1
                   Dim gas = Point(f, 200, 1).Uncertainty
                   f.getSelectedPiston().AreaUnc *= 100
                   Assert.True(Point(f, 200, 1).Uncertainty > 10 * gas)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheEnvelopeGivesTheBestSpecTheNearestEndOrNothing()
        Dim spec As New UncEnvSpec
        ' Going by the asserts, the first two arguments are the upper and lower ends, then the
        ' percentage and the absolute floor, so these specs cover 1000 to 5000 and 4000 to 17100.
        spec.Add(5000, 1000, 0.02, 0.5)
        spec.Add(17100, 4000, 0.015, 0.5)
        ' Where two specs cover the point the smaller percentage wins; the absolute floor applies.
        Assert.Equal(0.015 / 100 * 4500, spec.getUnc(4500).Value, 9)
        Assert.Equal(0.5, spec.getUnc(1001).Value, 9)
        ' Up to 10 % past either end the spec of that end is used.
        Assert.Equal(0.5, spec.getUnc(950).Value, 9)
        Assert.Equal(0.015 / 100 * 18000, spec.getUnc(18000).Value, 9)
        ' Further out there is none.
        Assert.Null(spec.getUnc(850))
        Assert.Null(spec.getUnc(19000))
        Assert.Null(New UncEnvSpec().getUnc(100))
        Dim fromZero As New UncEnvSpec
        fromZero.Add(1000, 0, 0.02, 0.5)
        ' A spec from 0 to 1000 reaches only to 1100, so 5000 also gets Nothing.
        Assert.Null(fromZero.getUnc(5000))
    End Sub

    ''' <summary>The demo weight set whose IDs are given, with nothing loaded.</summary>
    Private Shared Function Loaded(ByVal ws As WeightSet, ByVal code As String) As String
        Dim tp As New TestPoint With {.WeightSet = ws, .Code = code}
        ' Decode sets the Loaded flags from the code; the IDs are read before Recode rebuilds the
        ' code from those flags, so the result shows both directions.
        tp.Decode()
        Dim ids = String.Join(" ", ws.Weights.Where(Function(w) w.Loaded).Select(Function(w) w.ID))
        tp.Recode()
        Return ids & " | " & tp.Code
    End Function

    <Fact>
    Public Sub WeightCodesDecodeAndRecode()
        Dim f = Ui.Demo()
        Ui.Run(Sub()
                   Dim numeric = f.getSelectedWeightSet()
                   ' A run of three or more becomes a range, while two neighbours such as 9 and 10
                   ' stay listed with a comma.
                   Assert.Equal("1 2 3 5 | 1-3,5", Loaded(numeric, "1-3,5"))
                   Assert.Equal("9 10 | 9,10", Loaded(numeric, "9,10"))
                   Assert.Equal("1 2 3 4 5 6 7 8 9 10 | 1-10", Loaded(numeric, "1-10"))
                   ' A leading dash with no start of range is dropped.
                   Assert.Equal("2 4 | 2,4", Loaded(numeric, "-2,4"))
                   f.cboModelRange.SelectedIndex = 1
                   Dim letters = f.getSelectedWeightSet()
                   ' Letter sets accept lower case, are written without commas and recode in upper
                   ' case; an empty code loads nothing.
                   Assert.Equal("A B C F | A-CF", Loaded(letters, "a-cf"))
                   Assert.Equal("B D | BD", Loaded(letters, "BD"))
                   Assert.Equal(" | ", Loaded(letters, ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub NumbersAreShownToSignificantFigures()
        ' NumStr keeps the given number of significant figures, so 0.0191 at two figures shows as
        ' 0.019; large values switch to a spaced exponent form, and zero keeps one decimal.
        Assert.Equal("99.9843", NumStr(99.98431, 6))
        Assert.Equal("0.019", NumStr(0.0191, 2))
        Assert.Equal("-12.3", NumStr(-12.345, 3))
        Assert.Equal("1.23 E+07", NumStr(12345678, 3))
        Assert.Equal("0.0", NumStr(0, 2))
        ' RoundToSignificantDigits is an instance member, so the form is fetched on the UI thread
        ' first.
        Dim f = Ui.Run(Function() Ui.Forms.PressureForm)
        Assert.Equal(0.012, f.RoundToSignificantDigits(0.012345, 2), 12)
        Assert.Equal(1200.0, f.RoundToSignificantDigits(1234.5, 2), 9)
        Assert.Equal(0.0, f.RoundToSignificantDigits(0, 2))
    End Sub

    <Fact>
    Public Sub WaterUnitsAreFoundUnderTheirShortNames()
        Ui.Demo()
        Ui.Run(Sub()
                   ' With bar at 100 the factors read as kPa per unit.
                   Assert.Equal(0.24908891, getUnitConversion("in water"))
                   Assert.Equal(0.00980638, getUnitConversion("mm water"))
                   Assert.Equal(100.0, getUnitConversion("bar"))
               End Sub)
    End Sub

    <Fact>
    Public Sub EachFluidHasItsDensity()
        ' Names match regardless of case; the second argument raises the oil densities (mineral
        ' oil by 4.150866 at 10000), while water and the gases give the values shown.
        Assert.Equal(867.97, Density("Mineral Oil", 0), 9)
        Assert.Equal(867.97 + 4.150866, Density("MINERAL OIL", 10000), 9)
        Assert.Equal(912.67 + 7.521 - 0.16448 + 0.00146525, Density("Sebecate", 10000), 9)
        Assert.Equal(1001.0, Density("water", 10000), 9)
        Assert.Equal(1.17, Density("Nitrogen", 5000))
        Assert.Equal(1.2, Density("Ambient Air", 5000))
    End Sub

    <Fact>
    Public Sub AnEditedPistonIsRefusedAndItsTesterDropped()
        Dim f = Ui.Demo()
        ' The first piston in the data file passes PistonsGood until its A0 is changed; the edited
        ' file is saved so that updatePistonList reads it.
        Dim data = XDocument.Load(Ui.DataFile)
        Dim hydraulic = data.Descendants("piston").First()
        Assert.True(PistonsGood(hydraulic))
        hydraulic.Descendants("A0").First().Value = "9.8066"
        Assert.False(PistonsGood(hydraulic))
        data.Save(Ui.DataFile)
        ' OK is queued before the reload, so the corruption message it shows is answered.
        Ui.Answer("OK")
        Ui.Run(Sub() f.updatePistonList())
        Assert.Equal({"MsgBox: The program has detected a file corruption problem.  Please contact your supplier to have the problem corrected."}, Ui.TakeDialogs())
        Ui.Run(Sub()
                   ' Only the second demo tester, DEMO-P-002, remains.
                   Assert.Equal(1, f.DWTlist.Count)
                   Assert.Equal("DEMO-P-002", f.getSelectedDWT().CertNo)
               End Sub)
    End Sub

End Class
