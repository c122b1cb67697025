''' <summary>
''' Models a dead-weight pressure tester (its pistons, weight sets, weights and envelope uncertainty
''' specs) and works out three things for a test point: which weights to load, the pressure they
''' generate, and that pressure's expanded uncertainty. RecalcPoint drives the work. It gets the
''' weight selection in one of three ways: by decoding the point's Code, by a greedy search against
''' Target ± Tolerance, or by keeping the current selection. It then calls Recode, solves for
''' pressure with area, distortion, temperature and head corrections, and sums the uncertainty
''' contributions. The Loaded flags on the weight set's Weight objects are shared state that Decode,
''' Recode, SelectionMass and RecalcPoint all read and write, and RecalcPoint also reads its inputs
''' straight from PressureForm controls. Helper functions format significant figures, look up unit
''' factors and fluid densities, check piston data against a DES-derived hash text, and ask Windows
''' whether a file's signature is trusted.
''' </summary>
Module Module1

    ''' <summary>
    ''' Per-user data file path, built under the roaming application data folder of the current
    ''' Windows user.
    ''' </summary>
    Private filePath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\MivoLin\APLdata.aplx"
    Public strAcc As String
    ''' <summary>
    ''' Standard acceleration of gravity in m/s².
    ''' </summary>
    Public standardGrav As Double = 9.80665

    ''' <summary>
    ''' Serializable because TestPoint.Clone pushes the whole object graph through BinaryFormatter,
    ''' and a Piston's Parent reaches this class, so every type in that graph needs the attribute.
    ''' </summary>
    <Serializable()> _
    Public Class DWT

        Public FluidDensity As Double
        Public CertDate As Date
        Public CertNo, Manufacturer, Model, Fluid, SerialNumber As String
        ''' <summary>
        ''' Untyped Microsoft.VisualBasic Collections: items come back as Object and are indexed
        ''' from 1, not 0.
        ''' </summary>
        Public Pistons As New Collection
        Public WeightSets As New Collection

        Public Overrides Function ToString() As String
            ' Display text "Manufacturer Model S/N:Serial"; VB string concatenation treats a
            ' Nothing field as an empty string.
            Return Manufacturer + " " + Model + " S/N:" + SerialNumber
        End Function

    End Class

    <Serializable()> _
    Public Class Piston
        ''' <summary>
        ''' RecalcPoint uses Dist as the coefficient in (1 + Dist·p) and TempC as the coefficient in
        ''' (1 + TempC·(T − 20)). It scales the weight set's pressure range by NomPFactor. It reads
        ''' DriftAllowance as a percentage of pressure.
        ''' </summary>
        Public Area, Mass, Mtarr, NomPFactor, TempC, FluidDensity, Dist, desgrav, AreaUnc, DistUnc, MtarrUnc, MassUnc, DriftAllowance As Double
        Public CanDoVacuum As Boolean
        Public ModelRange, SerialNumber, strNomP, ReferenceLevel As String
        ''' <summary>
        ''' RecalcPoint reads UncEnv.specList directly, so this must be assigned before a point is
        ''' recalculated. An empty list selects the component-based uncertainty; a non-empty list
        ''' replaces that with the envelope value.
        ''' </summary>
        Public UncEnv As UncEnvSpec
        ''' <summary>
        ''' Optional back-reference to the owning tester; when Nothing, ToString shows only the
        ''' range and serial number.
        ''' </summary>
        Public Parent As DWT = Nothing

        Public Overrides Function ToString() As String
            ' With a parent, only the first word of the manufacturer is used, and the tester model
            ' is left out when ModelRange already contains it. For example, ModelRange "X100-5"
            ' under Model "X100" gives "Maker, X100-5 S/N:…". An empty Model also counts as
            ' contained, because InStr returns the start position for an empty search string.
            If Parent Is Nothing Then
                Return ModelRange + " S/N:" + SerialNumber
            Else
                If InStr(ModelRange, Parent.Model) > 0 Then
                    Return Split(Parent.Manufacturer, " ")(0) + ", " + ModelRange + " S/N:" + SerialNumber
                Else
                    Return Split(Parent.Manufacturer, " ")(0) + " " + Parent.Model + ", " + ModelRange + " S/N:" + SerialNumber
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns Nothing when the envelope has no spec covering the pressure, even after the
        ''' near-end snapping in getUnc.
        ''' </summary>
        Public Function getEnvUnc(ByVal pressInkPa As Double) As Double?
            getEnvUnc = UncEnv.getUnc(pressInkPa)

        End Function

    End Class

    <Serializable()> _
    Public Class UncEnvSpec
        ''' <summary>
        ''' Holds UncEnvPoint ranges; the ranges may overlap, and getUnc picks among overlapping
        ''' ones.
        ''' </summary>
        Public specList As New Collection

        ''' <summary>
        ''' Note the argument order: the upper limit comes before the lower one, matching the
        ''' UncEnvPoint constructor.
        ''' </summary>
        Public Sub Add(ByVal maxrange As Double, ByVal minrange As Double, ByVal specPercent As Double, ByVal specAbs As Double)
            Dim pnt As New UncEnvPoint(maxrange, minrange, specPercent, specAbs)
            specList.Add(pnt)
        End Sub

        ''' <summary>
        ''' First pass: tracks the overall lowest min and highest max across all points and picks
        ''' the in-range point with the smallest percent; on equal percents the earlier point is
        ''' kept. If nothing covers the pressure, a pressure within 10% below the lowest min, or
        ''' within 10% above the highest max, is snapped to that end for a second lookup. The value
        ''' is still computed from the real pressure.
        ''' </summary>
        Public Function getUnc(ByVal pressInkPa As Double) As Double?
            Dim matchSpec As UncEnvPoint = Nothing
            getUnc = Nothing
            Dim maxin As Double
            Dim minin As Double
            For Each specPoint As UncEnvPoint In specList
                ' minin starts at zero, so the first point's min seeds it; later points only lower
                ' it.
                If minin = 0 Then
                    minin = specPoint.min
                End If
                If minin > specPoint.min Then
                    minin = specPoint.min
                End If

                If maxin < specPoint.max Then
                    maxin = specPoint.max
                End If

                ' Both range ends are inclusive, so a pressure on a shared boundary matches both
                ' neighbouring points, and the lower percent wins.
                If pressInkPa >= specPoint.min And pressInkPa <= specPoint.max Then
                    'get best spec
                    If matchSpec Is Nothing Then
                        matchSpec = specPoint
                    Else
                        If specPoint.perc < matchSpec.perc Then
                            matchSpec = specPoint
                        End If
                    End If
                End If
            Next

            If matchSpec Is Nothing Then
                ' Not a number until a near end is found, so a point far out matches no spec.
                Dim pIstarget As Double = Double.NaN
                ' Example: ranges 100–1000 and 1000–7000 with pressure 7500. No range matches,
                ' maxin is 7000, and 7000 × 1.1 = 7700 ≥ 7500, so the lookup is retried at 7000
                ' and finds the second range.
                If minin * 0.9 <= pressInkPa And minin > pressInkPa Then
                    pIstarget = minin
                End If
                If maxin * 1.1 >= pressInkPa And maxin < pressInkPa Then
                    pIstarget = maxin
                End If
                'did not get a spec for chosen point, try application points
                For Each specPoint As UncEnvPoint In specList
                    If pIstarget >= specPoint.min And pIstarget <= specPoint.max Then
                        'get best spec
                        If matchSpec Is Nothing Then
                            matchSpec = specPoint
                        Else
                            If specPoint.perc < matchSpec.perc Then
                                matchSpec = specPoint
                            End If
                        End If
                    End If
                Next
            End If

            If Not matchSpec Is Nothing Then
                ' The larger of the absolute floor and the percentage of the real pressure is
                ' returned. With perc 0.01 and abs 0.05, a pressure of 200 gives 0.02, so the
                ' result is 0.05; a pressure of 1000 gives 0.1.
                If matchSpec.abs > matchSpec.perc / 100 * pressInkPa Then
                    getUnc = matchSpec.abs
                Else
                    getUnc = matchSpec.perc / 100 * pressInkPa

                End If
            Else
                getUnc = Nothing

            End If
        End Function

        Public Function getFirstSpec() As UncEnvPoint
            ' Returns Nothing on an empty list; otherwise the first point added, since Collection
            ' indexes from 1.
            If specList.Count = 0 Then
                Return Nothing
            Else
                Return specList.Item(1)
            End If
        End Function
    End Class

    <Serializable()> _
    Public Class UncEnvPoint
        ''' <summary>
        ''' Plain range record: a pressure from min to max, both inclusive, has an uncertainty of
        ''' perc percent of the pressure, but never less than abs.
        ''' </summary>
        Public max, min, perc, abs As Double

        Public Sub New(ByVal maxrange As Double, ByVal minrange As Double, ByVal specPercent As Double, ByVal specAbs As Double)
            max = maxrange
            min = minrange
            perc = specPercent
            abs = specAbs
        End Sub

    End Class

    <Serializable()> _
    Public Class WeightSet
        Public SetName, SerialNumber, units As String
        Public maxP, minP, designG As Double
        ''' <summary>
        ''' Each Weight's Loaded flag is the current selection. UBound throws on a Nothing array, so
        ''' every method here and in TestPoint needs Weights to be assigned.
        ''' </summary>
        Public Weights() As Weight
        Public hasAdaptor As Boolean


        ''' <summary>
        ''' Sums Mass over loaded weights only; with nothing loaded the result is 0.
        ''' </summary>
        Public Function SelectionMass() As Double
            SelectionMass = 0
            For index = 0 To UBound(Weights)
                If Weights(index).Loaded Then
                    SelectionMass = SelectionMass + Weights(index).Mass
                End If
            Next
        End Function

        ''' <summary>
        ''' Adds the uncertainties linearly rather than in quadrature, so ten loaded weights of
        ''' 0.001 each give 0.01.
        ''' </summary>
        Public Function SelectionMassUncertainty() As Double
            SelectionMassUncertainty = 0
            For index = 0 To UBound(Weights)
                If Weights(index).Loaded Then
                    SelectionMassUncertainty = SelectionMassUncertainty + Weights(index).MassUnc
                End If
            Next
        End Function

        Public Overrides Function ToString() As String
            ' A Nothing SerialNumber compares equal to "" in VB, so it is omitted as well.
            If Not SerialNumber = "" Then
                Return SetName + " S/N:" + SerialNumber
            Else
                Return SetName

            End If
        End Function
    End Class

    <Serializable()> _
    Public Class Weight
        Public ID, strID As String
        ''' <summary>
        ''' Decode matches ID as a string, and also through CInt when expanding numeric ranges;
        ''' Recode compares neighbouring IDs with Val for digits or Asc for letters.
        ''' </summary>
        Public NomP, Mass, MassUnc As Double
        Public Density As Integer
        Public Loaded As Boolean
    End Class

    <Serializable()> _
    Public Class TestPoint
        Implements ICloneable
        ''' <summary>
        ''' Clone serializes through these references, so the copy gets its own Piston, parent
        ''' tester and WeightSet; changing Loaded flags on a clone leaves the original's selection
        ''' alone.
        ''' </summary>
        Public Piston As Piston
        Public WeightSet As WeightSet
        Public Code, LongCode, Alarm1, Alarm2 As String
        Public HaveTrimMasses As Boolean
        ''' <summary>
        ''' TrimMass is added to the piston and weight masses. Tolerance is in the same display unit
        ''' as Target and is added to it before UnitFactor is applied. Temperature is compared
        ''' against 20.
        ''' </summary>
        Public TrimMass, Tolerance, FluidDensity, Temperature As Single
        ''' <summary>
        ''' Target, Pressure and the uncertainty outputs are in the display unit, that is, base-unit
        ''' values divided by UnitFactor.
        ''' </summary>
        Public Target, Pressure, Head, Gravity, UnitFactor, Uncertainty, GravityUnc, TempUnc, HeadUnc, FluidDensityUnc, EnvUnc, InstrUnc, RefUnc As Double

        ''' <summary>
        ''' Deep copy by round-tripping the whole reachable graph through an in-memory binary
        ''' stream; the result must be cast back to TestPoint by the caller.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim ThisMemStream As New System.IO.MemoryStream
            Dim thisBinaryFmt As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()

            thisBinaryFmt.Serialize(ThisMemStream, Me)
            ThisMemStream.Position = 0
            Return thisBinaryFmt.Deserialize(ThisMemStream)

        End Function

        ''' <summary>
        ''' Turns the text in Code into Loaded flags on the weight set, clearing all flags first.
        ''' Codes that start with a digit are read as comma-separated numeric IDs in which "a-b"
        ''' loads every ID from just after a up to b. Other codes are read as single-character IDs
        ''' in which "x-y" loads the characters strictly between x and y, with the endpoints loaded
        ''' on their own.
        ''' </summary>
        Public Sub Decode()
            Dim A, B, CodeString, c, TestStr, NextChar As String
            Dim CodeLast, number1, index, number2 As Integer
            number1 = 0
            CodeLast = 0
            B = ""
            c = ""
            For index = 0 To UBound(WeightSet.Weights)
                WeightSet.Weights(index).Loaded = False
            Next index


            CodeString = Code


            ' The allowed characters are the separators plus every character that occurs in any
            ' weight ID; everything else in the code is dropped below.
            TestStr = "-,"
            For index = 0 To UBound(WeightSet.Weights)
                TestStr = TestStr & WeightSet.Weights(index).ID
            Next
            'Test for other case than upper
            If InStr(TestStr, "a") = 0 Then
                'Model one digit weights in Upper case
                CodeString = CodeString.ToUpper()
            End If
            'Strip first "-" if there!
            If Left(CodeString, 1) = "-" Then
                CodeString = Right(CodeString, Len(CodeString) - 1)
            End If
            'Strip off any characters that are irelevent
            c = ""
            For index = 1 To Len(CodeString)
                A = Mid(CodeString, index, 1)
                If InStr(TestStr, A) > 0 Then c = c & A
            Next index

            CodeString = c

            ' Only the first remaining character decides which branch parses the whole code.
            A = Mid(CodeString, 1, 1)
            '*****************************************************************************
            '* Numeric weightset
            '*****************************************************************************
            If IsNumeric(A) Then
                ' Example: "1,3-6". The parser loads 1 (CodeLast = 1), skips the comma, and loads
                ' 3 (CodeLast = 3). At "-" it reads 6 and loads 4, 5 and 6 by numeric ID, then
                ' resets CodeLast, so the selection is 1, 3, 4, 5, 6.
                For index = 1 To Len(CodeString)
                    A = Mid(CodeString, index, 1)
                    If A = "," Then
                        ' Changing the For variable inside the loop is allowed in VB; it steps
                        ' over the comma so the digit after it is read in this pass.
                        index = index + 1
                        A = Mid(CodeString, index, 1)
                    End If

                    If A = "-" Then
                        ' A trailing "-" has nothing after it, so parsing stops there.
                        If index = Len(CodeString) Then Exit For
                        ' An integer tested as a Boolean: a "-" with no number before it (CodeLast
                        ' 0) is ignored.
                        If (CodeLast) Then
                            '***
                            '* number1 is last weight loaded
                            '* index is down to the type "-" last weight e.g "16,17" to get to final weight
                            '***
                            index = index + 1 'Jump the initial "-"
                            A = Mid(CodeString, index, 1)

                            '***
                            '* If A is "," int greater than 9 will fail so add the "," and the next number to the string
                            '*
                            '***
                            If A = "," Then
                                index = index + 1
                                A = A + Mid(CodeString, index, 1) 'Include the extra digit

                            End If
                            ' A digit directly after the current one makes a two-digit ID, and the
                            ' loop variable skips the second digit.
                            If Len(CodeString) > index Then
                                If IsNumeric(Mid(CodeString, index + 1, 1)) Then
                                    A = Mid(CodeString, index, 2)
                                    index = index + 1
                                End If
                            End If

                            number2 = CInt(A)
                            ' A descending range such as "6-3" loads nothing past what was already
                            ' loaded. In the range loop, CInt runs on every ID, so all IDs in the
                            ' set must be numeric.
                            If CodeLast < number2 Then
                                For number1 = CodeLast + 1 To number2
                                    For indx = 0 To UBound(WeightSet.Weights)
                                        If number1 = CInt(WeightSet.Weights(indx).ID) Then
                                            WeightSet.Weights(indx).Loaded = True
                                            Exit For
                                        End If
                                    Next indx
                                Next number1
                            End If
                            ' Resetting means a second dash chained on, as in "1-3-5", is ignored:
                            ' that code loads 1, 2, 3 and 5.
                            CodeLast = 0

                        End If
                    Else
                        If Len(CodeString) > index Then
                            If IsNumeric(Mid(CodeString, index + 1, 1)) Then
                                A = Mid(CodeString, index, 2)
                                index = index + 1

                            End If
                        End If

                        number1 = CInt(A)
                        '***
                        '* number1 can go from single digit to double digit weights.
                        '* because of this code we do a Str Compare with weight ID not a numeric val.
                        '***
                        For indx = 0 To UBound(WeightSet.Weights)
                            ' Single IDs are matched as strings, so "07" would not match an ID
                            ' stored as "7".
                            If A = WeightSet.Weights(indx).ID Then
                                WeightSet.Weights(indx).Loaded = True
                                Exit For
                            End If
                        Next indx

                        CodeLast = number1

                    End If
                Next index
            Else
                '*******************************************************************
                '* A Alpha weight set like pascal
                '*******************************************************************
                If (Len(CodeString) > 0) Then
                    ' Example: "A-D". A is loaded; at "-" the loop walks the character codes after
                    ' A, loading B and C, and stops on reaching D; D is then loaded on its own in
                    ' the next pass.
                    For index = 1 To Len(CodeString)
                        A = Mid(CodeString, index, 1)
                        If A = "-" Then
                            ' A trailing "-" ends parsing; an in-between character is only loaded
                            ' if it occurs in the allowed set.
                            If index = Len(CodeString) Then Exit For
                            If Mid(CodeString, (index + 1), 1) <> "-" Then

                                For number2 = 1 To Asc(Mid(CodeString, index + 1, 1)) - Asc(Mid(CodeString, (index - 1), 1))

                                    NextChar = Chr(Asc(Mid(CodeString, (index - 1), 1)) + number2)
                                    If NextChar <> Mid(CodeString, index + 1, 1) Then
                                        If InStr(TestStr, NextChar) > 0 Then
                                            For indx = 0 To UBound(WeightSet.Weights)
                                                If NextChar = WeightSet.Weights(indx).ID Then
                                                    WeightSet.Weights(indx).Loaded = True
                                                    Exit For
                                                End If
                                            Next indx
                                        End If
                                    Else
                                        Exit For
                                    End If

                                Next number2
                            End If

                        Else
                            For indx = 0 To UBound(WeightSet.Weights)
                                If A = WeightSet.Weights(indx).ID Then
                                    WeightSet.Weights(indx).Loaded = True
                                    Exit For
                                End If
                            Next indx
                        End If
                    Next index
                End If
            End If
        End Sub

        ''' <summary>
        ''' Inverse of Decode: lists loaded IDs in array order, joined with "," for numeric IDs or
        ''' with nothing for letters. A run of consecutive IDs that ends the list is written as
        ''' "first-last" only from four IDs up, for example 1,2,3,4 gives "1-4", while 1,2,3 stays
        ''' "1,2,3". A run followed by another ID uses a dash only from four IDs up as well:
        ''' 1,2,3,4,7 gives "1-4,7", while 1,2,3,7,9 gives "1,2,3,7,9".
        ''' </summary>
        Public Sub Recode()
            Dim NumericIDs, IsLinear As Boolean
            Dim SeparatorChar, LinearDelta, CodeString, NextID As String
            Dim c, index, count As Integer
            Dim WeightsLoaded() As String
            ' Sized for all weights; only the first c slots are filled.
            ReDim WeightsLoaded(UBound(WeightSet.Weights))
            CodeString = ""
            count = 0
            NumericIDs = False
            IsLinear = False
            SeparatorChar = ""
            c = 0
            count = 0
            '****************************************************************************
            '* Load array weights loaded and count number of items
            '****************************************************************************
            For index = 0 To UBound(WeightSet.Weights)
                If WeightSet.Weights(index).Loaded Then
                    WeightsLoaded(c) = WeightSet.Weights(index).ID
                    c = c + 1
                End If
            Next
            If c > 0 Then
                CodeString = WeightsLoaded(0)
                LinearDelta = CodeString
                index = 1
                ' The first loaded ID alone decides numeric or letter mode for the whole code.
                If IsNumeric(CodeString) Then
                    NumericIDs = True
                    SeparatorChar = ","
                End If

                If c > 1 Then
                    Do

                        NextID = WeightsLoaded(index)
                        IsLinear = False
                        If NumericIDs Then
                            ' Val compares numeric IDs; in letter mode, Asc looks only at the
                            ' first character of each ID.
                            If (Val(NextID) - Val(LinearDelta)) = 1 Then IsLinear = True
                        Else
                            If (Asc(NextID) - Asc(LinearDelta) = 1) Then IsLinear = True
                        End If
                        ' On the last loaded ID the pending run is written out, using count to
                        ' tell whether a dash form applies.
                        If index = c - 1 Then
                            If count = 0 Then CodeString = CodeString & SeparatorChar & NextID

                            '***
                            '* IsLinear = True no count but last number so add previous if Count is > 0
                            '***
                            If IsLinear Then
                                If count = 1 Then
                                    CodeString = CodeString & SeparatorChar & LinearDelta & SeparatorChar & NextID
                                End If

                                If count > 1 Then
                                    CodeString = CodeString & "-" & NextID 'You need a short to just have a "-" without ","

                                End If
                                '***
                                '* IsLinear = False no count but last number so add
                                '***
                            Else
                                If count = 1 Then
                                    CodeString = CodeString & SeparatorChar & LinearDelta & SeparatorChar & NextID
                                End If
                                If count > 1 Then
                                    CodeString = CodeString & "-" & LinearDelta & SeparatorChar & NextID

                                End If

                            End If

                        Else
                            If IsLinear Then
                                ' count holds how many consecutive +1 steps have been seen since
                                ' the last ID that was written out.
                                count = count + 1
                            Else

                                If count = 0 Then CodeString = CodeString & SeparatorChar & NextID
                                ' Short runs are written in full, so a dash only replaces three or
                                ' more steps.
                                If count = 1 Then CodeString = CodeString & SeparatorChar & LinearDelta & SeparatorChar & NextID
                                If count = 2 Then CodeString = CodeString & SeparatorChar & WeightsLoaded(index - 2) & SeparatorChar & LinearDelta & SeparatorChar & NextID
                                If count > 2 Then
                                    CodeString = CodeString & "-" & LinearDelta & SeparatorChar & NextID

                                End If

                                count = 0
                            End If
                        End If
                        index = index + 1
                        LinearDelta = NextID
                    Loop While index < c
                End If

            End If
            ' Left empty when nothing is loaded, which Decode reads back as no weights.
            Code = CodeString
        End Sub

    End Class

    Public Function NumStr(ByVal x As Double, ByVal nsp As Integer) As String
        'Returns "x" to "nsp" significant figures as a string.
        'Useful for making control values in a Listbox

        Dim a, b, c, e, mode As Integer
        Dim u As String

        ' The sign is stored apart and reapplied at the end; zero gives a sign of 0 and so formats
        ' as zero.
        mode = Math.Sign(x)
        x = Math.Abs(x)
        If x <> 0 Then
            ' Assigning to the Integer e rounds to the nearest whole number, so log10(x) − 0.5
            ' gives the exponent of the leading digit. Example: x = 1234.5, nsp = 3 gives e = 3, a
            ' = −1, format "0", and a result of 1230. For x = 0.012345, e = −2, a = 4, the format
            ' is "0.0000" and the result is "0.0123".
            e = Math.Log(x) / Math.Log(10) - 0.5
        Else
            e = 0
        End If
        a = nsp - e - 1
        'Format strings for printing in E format.
        If Math.Abs(e) > 6 Then
            'simple version for large numbers
            u = "0." + StrDup(nsp - 1, "0") + " E+00"
        Else
            b = Math.Sign(a)
            ' A negative a means rounding to tens or higher, so the format has no decimal point
            ' and no decimals.
            If b < 0 Then
                b = 0
            Else
                c = a
            End If
            'Create the print format string.
            u = "0" + StrDup(b, ".") + StrDup(c, "0")
        End If
        'Round x to nsp significant figures.
        x = 10 ^ -a * Int(x * 10 ^ a + 0.5)
        'Construct return string
        NumStr = Format(mode * x, u)
    End Function

    ''' <summary>
    ''' Looks the unit up in PressureForm.Units; "in water" and "mm water" are mapped to their 4°C
    ''' entries first. An unknown name raises a lookup exception, which is caught: the user gets a
    ''' message box and the function returns 0.
    ''' </summary>
    Public Function getUnitConversion(ByVal UnitName As String) As Double
        'in case it is changed
        Dim UnitsDictionary As Dictionary(Of String, Double) = PressureForm.Units

        getUnitConversion = 0.0


        Try

            If UnitName = "in water" Then
                UnitName = "in water 4°C"
            Else
                If UnitName = "mm water" Then
                    UnitName = "mm water 4°C"
                End If
            End If

            getUnitConversion = UnitsDictionary.Item(UnitName)
        Catch ex As Exception
            MsgBox("Unable to Load Units. Please contact Northwind Calibration Services for assistance.")
        End Try
    End Function

    ''' <summary>
    ''' Recalculates one point. intFindStack 0 decodes Code into the selection, 1 searches for a
    ''' weight stack that fits Target ± Tolerance, and 2 keeps the current Loaded flags. Every path
    ''' then recodes, computes Pressure, and fills Uncertainty and its RefUnc, EnvUnc and InstrUnc
    ''' parts. Alarm1 and Alarm2 carry warnings, and early exits leave Pressure or Uncertainty at
    ''' zero.
    ''' </summary>
    Public Sub RecalcPoint(ByVal ThisPoint As TestPoint, ByVal intFindStack As Integer)
        Dim mtest, TotMass, MaxWt, MinWt, Wtarr, HeadCorrection, temp, tempfac As Double
        Dim NomTolInPa, WasInverted As Boolean
        Dim sCode As String
        Dim x, Y, widx As Integer
        Dim PistonResUnc, PistonHeadCorrectionUnc, GravCorrectionUnc, TempCorrectionUnc, T, E As Double
        Dim SysUnc, PistonTempUnc, instrUnc, extraResMassRes As Double
        Dim HeadCorrectionUnc, FluidDensityUnc, DriftAllowanceUnc, PistonMtarrUnc, PistonMassUnc, ResUnc As Double
        Dim extraResMass As Double

        ' Outputs are cleared first so that any early exit leaves no values from an earlier run.
        ThisPoint.RefUnc = 0
        ThisPoint.EnvUnc = 0
        ThisPoint.InstrUnc = 0
        ThisPoint.Alarm1 = ""
        ThisPoint.Alarm2 = ""

        With PressureForm
            WasInverted = False
            .lblInverted.Visible = False
            ' A negative target on a vacuum-capable piston, outside the weight-stack tab, is
            ' worked as a positive magnitude. The sign is put back after the pressure is computed
            ' and on each exit where no combination is found.
            If ThisPoint.Piston.CanDoVacuum AndAlso (ThisPoint.Target < 0 And Not .TargetContrlPnl.SelectedTab.Equals(.WeightStackPnl)) Then
                WasInverted = True
                ThisPoint.Target = -1 * ThisPoint.Target
                .lblInverted.Visible = True
            End If
        End With

        ' In search mode a zero target clears the selection and code. Its uncertainty then comes
        ' only from the larger of the resolution and repeatability terms, and only when the
        ' interpolation tab is selected; otherwise it is zero.
        If intFindStack = 1 And ThisPoint.Target = 0 Then
            ThisPoint.Pressure = 0
            For x = 0 To UBound(ThisPoint.WeightSet.Weights)
                ThisPoint.WeightSet.Weights(x).Loaded = False
            Next

            ThisPoint.LongCode = ""
            ThisPoint.Code = ""
            ThisPoint.Head = 0
            ThisPoint.TrimMass = 0
            With PressureForm
                If (.TargetContrlPnl.SelectedTab.Name = "IntrPnl") Then 'check if interpolation tab is selected
                    If .cboGaugeIndicator.SelectedIndex = 0 Then 'check if is standard gauge
                        ' CDbl throws on non-numeric text, so these boxes must hold numbers
                        ' whenever the interpolation tab is active.
                        instrUnc = CDbl(.txtResolution.Text) * ThisPoint.UnitFactor / 1.73
                    ElseIf .cboOnOffNominal.SelectedIndex = 1 Then 'check if is gauge with graduation
                        instrUnc = (CDbl(.txtResolution.Text) / 2) * ThisPoint.UnitFactor / 1.73
                    Else 'electronic gauge
                        instrUnc = CDbl(.txtResolution.Text) * ThisPoint.UnitFactor / 1.73
                    End If
                    'find largest
                    extraResMass = CDbl(.txtRepeatability.Text) * ThisPoint.UnitFactor / 1.73
                    extraResMassRes = Math.Max(extraResMass, instrUnc)

                End If
            End With


            ' 2·√(x²) is just 2·|x|, converted back to the display unit.
            ThisPoint.Uncertainty = 2 * (Math.Sqrt((extraResMassRes) ^ 2)) / ThisPoint.UnitFactor
            ThisPoint.InstrUnc = 2 * (Math.Sqrt((extraResMassRes) ^ 2)) / ThisPoint.UnitFactor
            Exit Sub

        End If


        Select Case intFindStack
            Case 0
                'Open
                ThisPoint.Decode()
            Case 1
                'Find code
                For x = 0 To UBound(ThisPoint.WeightSet.Weights)
                    ThisPoint.WeightSet.Weights(x).Loaded = False
                Next

                If ThisPoint.Target = 0 Then Exit Select

                '********************************************************************************************************
                '* Warn if target outside range
                '*********************************************************************************************************

                'check if target is below minimum range of weight set
                If ThisPoint.Target * ThisPoint.UnitFactor / getUnitConversion(ThisPoint.WeightSet.units) < ThisPoint.WeightSet.minP * ThisPoint.Piston.NomPFactor * 0.9 Then
                    ThisPoint.Alarm1 = ("Target is below range for this piston/weight set")
                End If

                'check if target is above maximum range of weight set
                If ThisPoint.Target * ThisPoint.UnitFactor / getUnitConversion(ThisPoint.WeightSet.units) > ThisPoint.WeightSet.maxP * ThisPoint.Piston.NomPFactor * 1.05 Then
                    ThisPoint.Alarm1 = ("Target is above range for this piston/weight set")
                End If


                '*********************************************************************************************************

                ThisPoint.Piston.FluidDensity = Density(PressureForm.cboFluid.Text, (ThisPoint.Target * ThisPoint.UnitFactor))

                ' Densities above 10 are handled as liquids: the head term uses the density less
                ' 1.2, the same value Density returns for ambient air. Lighter fluids use a head
                ' term proportional to pressure.
                If ThisPoint.Piston.FluidDensity > 10 Then
                    HeadCorrection = ThisPoint.Head * ThisPoint.Gravity * (ThisPoint.Piston.FluidDensity - 1.2) / 1000000
                Else
                    HeadCorrection = ThisPoint.Target * ThisPoint.UnitFactor * ThisPoint.Head * 0.0000001118
                End If

                ' The tolerance window is turned into a mass window: each end pressure, less the
                ' head term, is multiplied by the piston area corrected for distortion at that
                ' pressure and for temperature, then divided by gravity and 0.99985.
                temp = (ThisPoint.Target + ThisPoint.Tolerance) * ThisPoint.UnitFactor - HeadCorrection
                tempfac = ThisPoint.Piston.Area * (1 + ThisPoint.Piston.Dist * temp) * (1 + ThisPoint.Piston.TempC * (ThisPoint.Temperature - 20)) / ThisPoint.Gravity / 0.99985
                MaxWt = temp * tempfac

                temp = (ThisPoint.Target - ThisPoint.Tolerance) * ThisPoint.UnitFactor - HeadCorrection
                tempfac = ThisPoint.Piston.Area * (1 + ThisPoint.Piston.Dist * temp) * (1 + ThisPoint.Piston.TempC * (ThisPoint.Temperature - 20)) / ThisPoint.Gravity / 0.99985
                MinWt = temp * tempfac

                x = 0
                sCode = ""
                Wtarr = ThisPoint.Piston.Mass + ThisPoint.Piston.Mtarr
                NomTolInPa = False
                ' The piston alone must fall strictly inside the window; the weight loop below
                ' accepts the window ends as well.
                If (Wtarr < MaxWt And Wtarr > MinWt) Then
                    NomTolInPa = True
                Else


                    ' Greedy pass in array order: each weight is added and kept unless it
                    ' overshoots MaxWt, and the search stops as soon as the total lands in the
                    ' window. Example: window 9.9–10.1, base 1, weights 5, 2, 2: totals 6, 8, 10,
                    ' so the third weight ends the search. If the base alone is above MaxWt, every
                    ' weight is taken back.
                    Do While x <= UBound(ThisPoint.WeightSet.Weights)
                        Wtarr = Wtarr + ThisPoint.WeightSet.Weights(x).Mass
                        ThisPoint.WeightSet.Weights(x).Loaded = True
                        If Wtarr >= MinWt And Wtarr <= MaxWt Then
                            NomTolInPa = True
                            Exit Do
                        Else
                            If Wtarr > MaxWt Then
                                Wtarr = Wtarr - ThisPoint.WeightSet.Weights(x).Mass
                                ThisPoint.WeightSet.Weights(x).Loaded = False
                            End If
                        End If
                        x = x + 1

                    Loop
                End If

                widx = 1
                Y = 20
                ' Trim masses tried in the same greedy way, from dnmb(1) through dnmb(19) in
                ' order.
                Dim dnmb(22) As Double
                dnmb(0) = 200 : dnmb(1) = 200 : dnmb(2) = 100 : dnmb(3) = 50 : dnmb(4) = 20 : dnmb(5) = 20 : dnmb(6) = 10 : dnmb(7) = 5 : dnmb(8) = 2 : dnmb(9) = 2 : dnmb(10) = 1 : dnmb(11) = 0.5 : dnmb(12) = 0.2 : dnmb(13) = 0.2 : dnmb(14) = 0.1 : dnmb(15) = 0.05 : dnmb(16) = 0.02 : dnmb(17) = 0.02 : dnmb(18) = 0.01
                dnmb(19) = 0.005 : dnmb(20) = 0.002 : dnmb(21) = 0.002 : dnmb(22) = 0.001

                Dim sumtrr As Double
                If Not NomTolInPa Then
                    If Not ThisPoint.HaveTrimMasses Then
                        ThisPoint.Alarm2 = ("No weight combination for this target/tolerance.")
                        ThisPoint.Pressure = 0
                        ThisPoint.Code = ""
                        ThisPoint.TrimMass = 0
                        If WasInverted Then ThisPoint.Target = -1 * ThisPoint.Target
                        Exit Sub

                    End If
                    ' sumtrr accumulates only the trim masses that are kept, and becomes TrimMass.
                    For x = widx To Y - 1
                        Wtarr = Wtarr + dnmb(x)
                        sumtrr = sumtrr + dnmb(x)
                        If Wtarr >= MinWt And Wtarr <= MaxWt Then
                            NomTolInPa = True
                            Exit For

                        Else
                            If Wtarr > MaxWt Then
                                Wtarr = Wtarr - dnmb(x)
                                sumtrr = sumtrr - dnmb(x)
                            End If
                        End If
                    Next
                End If

                If Not NomTolInPa Then
                    ThisPoint.Alarm2 = ("No weight combination for this target/tolerance.")
                    ThisPoint.Pressure = 0
                    ThisPoint.Code = ""
                    ThisPoint.TrimMass = 0
                    ' A vacuum target gets its sign back, as after a found stack.
                    If WasInverted Then ThisPoint.Target = -1 * ThisPoint.Target
                    Exit Sub
                End If


                ' Rounded to three decimals through the format string and converted back to
                ' Single; totals under 0.001 are then set to zero.
                ThisPoint.TrimMass = Format(sumtrr, "#0.###")


                'Format TrimMass to nearest milligram
                If sumtrr < 0.001 Then
                    ThisPoint.TrimMass = 0
                End If

            Case 2
                ' Mode 2 uses the Loaded flags and TrimMass as they stand.
                Exit Select

        End Select

        ' Code is regenerated in every mode, so a decoded code comes back normalized: "1,2,3,4"
        ' becomes "1-4".
        ThisPoint.Recode()

        TotMass = ThisPoint.WeightSet.SelectionMass + ThisPoint.Piston.Mass + ThisPoint.TrimMass
        ' Piston tare mass Mtarr enters the force without the 0.99985 factor that multiplies the
        ' loaded masses.
        mtest = TotMass * ThisPoint.Gravity * 0.99985 + ThisPoint.Piston.Mtarr * ThisPoint.Gravity

        'pistonarea dose change with pressure and temperature. First calculate area at temperature and then area at pressure.
        temp = mtest / (ThisPoint.Piston.Area * (1 + ThisPoint.Piston.TempC * (ThisPoint.Temperature - 20)))
        temp = temp / (1 + ThisPoint.Piston.Dist * temp)

        'pistonarea dose change with pressure and temperature. First calculate area at temperature and then area at pressure.
        temp = mtest / (ThisPoint.Piston.Area * (1 + ThisPoint.Piston.Dist * temp) * (1 + ThisPoint.Piston.TempC * (ThisPoint.Temperature - 20)))

        'The following code check what sort of fluid the user had selected,'
        'then calculate fluid density. Note that for user defined fluids , 'code must be added here for density lookup table
        'for the user defined fluid.

        ThisPoint.Piston.FluidDensity = Density(PressureForm.cboFluid.Text, temp)

        If ThisPoint.Piston.FluidDensity > 10 Then
            HeadCorrection = ThisPoint.Head * ThisPoint.Gravity * (ThisPoint.Piston.FluidDensity - 1.2) / 1000000
        Else
            ' For fluids at or below 10, head correction stays proportional to pressure, with a
            ' smaller factor below 1.2 than from 1.2 up. An unknown fluid gets density 0 from
            ' Density and so takes the smaller factor.
            If ThisPoint.Piston.FluidDensity < 1.2 Then
                HeadCorrection = 0.01149 * temp * ThisPoint.Head * ThisPoint.Gravity / 1000000
            Else
                HeadCorrection = 0.01188 * temp * ThisPoint.Head * ThisPoint.Gravity / 1000000
            End If
        End If

        temp = temp + HeadCorrection
        ' temp stays a positive base-unit magnitude after this, so all the uncertainty terms below
        ' come out positive even for inverted vacuum points.
        ThisPoint.Pressure = temp / ThisPoint.UnitFactor

        If WasInverted Then
            ThisPoint.Pressure = -1 * ThisPoint.Pressure
            ThisPoint.Target = -1 * ThisPoint.Target
        End If

        '********************************************************************************************************
        '* Carry out the additions and evaluation of the uncertainty contributions.
        '********************************************************************************************************

        GravCorrectionUnc = ((ThisPoint.GravityUnc / 1.73) * temp / ThisPoint.Gravity)
        PistonTempUnc = ((ThisPoint.TempUnc / 1.73) * ThisPoint.Piston.TempC) * temp
        If ThisPoint.Piston.FluidDensity > 10 Then
            PistonHeadCorrectionUnc = (((ThisPoint.HeadUnc / 1.73) * (ThisPoint.Piston.FluidDensity - 1.2) * ThisPoint.Gravity) / 1000000)
            FluidDensityUnc = (0.01 * ThisPoint.Piston.FluidDensity / 1.73) * ThisPoint.Gravity * 200 * 0.000001
        Else
            PistonHeadCorrectionUnc = (ThisPoint.HeadUnc / 1.73) * 0.0000001118 * temp
            FluidDensityUnc = 0
        End If

        T = ((0.000003 * temp) / 2)
        ' E is the temperature offset from 20 but is never smaller than 1 in magnitude: 20.5 gives
        ' 1, 25 gives 5, 14 gives −6. It is only used squared through TempCorrectionUnc.
        E = ThisPoint.Temperature - 20
        If Math.Abs(E) < 1 Then
            E = 1
        End If

        TempCorrectionUnc = (0.0000012 * temp) * E
        HeadCorrectionUnc = (0.000002427745664739885) * temp

        '********************************************************************************************************
        '* Calculate the Repeatability Uncertainty U3.
        '********************************************************************************************************
        If ThisPoint.Piston.UncEnv.specList.Count = 0 Then 'No envunc being used, use method 1
            PistonResUnc = (ThisPoint.Piston.AreaUnc / 2) * temp / ThisPoint.Piston.Area
            DriftAllowanceUnc = ThisPoint.Piston.DistUnc / 2 * (temp ^ 2)
            PistonMtarrUnc = ThisPoint.Piston.MtarrUnc / 2 * ThisPoint.Gravity / ThisPoint.Piston.Area
            PistonMassUnc = ThisPoint.WeightSet.SelectionMassUncertainty() / 2 * ThisPoint.Gravity / ThisPoint.Piston.Area
            SysUnc = Math.Sqrt((PistonResUnc ^ 2) + (DriftAllowanceUnc ^ 2) + (PistonMtarrUnc ^ 2) + (PistonMassUnc ^ 2))

        Else
            'Getting EnvUnc 
            Dim envUncValue As Double?
            Dim stdUncFactor As Double = 2

            envUncValue = ThisPoint.Piston.getEnvUnc(temp)
            ' A Nothing envelope result stays Nothing through the nullable division.
            Dim tempEnvUnc As Double? = envUncValue / stdUncFactor


            ' Outside the envelope with a nonzero pressure, Pressure is kept but Uncertainty is
            ' zeroed, and RefUnc, EnvUnc and InstrUnc remain at their reset zeros.
            If tempEnvUnc Is Nothing And Not temp = 0 Then
                ThisPoint.Alarm1 = ("Target is outside certified range for this piston")
                ThisPoint.Uncertainty = 0
                Exit Sub
            End If
            If ThisPoint.Pressure = 0 Then
                SysUnc = 0
            Else
                SysUnc = tempEnvUnc
            End If
        End If


        '********************************************************************************************************
        '* Calculate the Drift Allowance Uncertainty
        '********************************************************************************************************
        DriftAllowanceUnc = (ThisPoint.Piston.DriftAllowance / 100) / 2 * temp
        '********************************************************************************************************
        '* Calculate the Resolution Uncertainty U5.
        '********************************************************************************************************

        With PressureForm
            ' Same resolution and repeatability choice as the zero-target branch; with another tab
            ' selected this term stays zero.
            If (.TargetContrlPnl.SelectedTab.Name = "IntrPnl") Then
                If .cboGaugeIndicator.SelectedIndex = 0 Then
                    ResUnc = CDbl(.txtResolution.Text) * ThisPoint.UnitFactor / 1.73
                ElseIf .cboOnOffNominal.SelectedIndex = 1 Then
                    ResUnc = (CDbl(.txtResolution.Text) / 2) * ThisPoint.UnitFactor / 1.73
                Else
                    ResUnc = CDbl(.txtResolution.Text) * ThisPoint.UnitFactor / 1.73
                End If
                extraResMass = CDbl(.txtRepeatability.Text) * ThisPoint.UnitFactor / 1.73
                extraResMassRes = Math.Max(extraResMass, ResUnc)

            End If
        End With



        ' Twice the root sum of squares of all ten terms, in the display unit. The three lines
        ' after it split the same ten terms into reference, environment and instrument groups, so
        ' Uncertainty² equals RefUnc² + EnvUnc² + InstrUnc².
        ThisPoint.Uncertainty = (2 * (Math.Sqrt((SysUnc ^ 2) + (GravCorrectionUnc ^ 2) + (PistonTempUnc ^ 2) + (PistonHeadCorrectionUnc ^ 2) + (FluidDensityUnc ^ 2) + (T ^ 2) + (TempCorrectionUnc ^ 2) + (HeadCorrectionUnc ^ 2) + (DriftAllowanceUnc ^ 2) + (extraResMassRes ^ 2)))) / ThisPoint.UnitFactor

        ThisPoint.RefUnc = (2 * (Math.Sqrt((SysUnc ^ 2) + (FluidDensityUnc ^ 2) + (T ^ 2) + (TempCorrectionUnc ^ 2) + (HeadCorrectionUnc ^ 2) + (DriftAllowanceUnc ^ 2)))) / ThisPoint.UnitFactor
        ThisPoint.EnvUnc = (2 * (Math.Sqrt((GravCorrectionUnc ^ 2) + (PistonTempUnc ^ 2) + (PistonHeadCorrectionUnc ^ 2)))) / ThisPoint.UnitFactor
        ThisPoint.InstrUnc = (2 * (Math.Sqrt((extraResMassRes ^ 2)))) / ThisPoint.UnitFactor

    End Sub
    ''' <summary>
    ''' True only when the path loads as a well-formed XML document; a missing file, a read failure
    ''' or bad XML all give False.
    ''' </summary>
    Public Function checkIfXMLexists(ByVal filepath As String) As Boolean
        checkIfXMLexists = True
        Try
            Dim xmlDoc As XDocument
            xmlDoc = XDocument.Load(filepath)
        Catch ex As Exception
            checkIfXMLexists = False
        End Try
    End Function

    ' The program's own version, which the update messages are compared with at start.
    Public ReadOnly applicationName As String = VersionNumber()

    Function VersionNumber() As String
        Dim assemblyVersion As System.Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version()
        Return assemblyVersion.Major.ToString + "." + assemblyVersion.Minor.ToString + "." + assemblyVersion.Build.ToString + "." + assemblyVersion.Revision.ToString
    End Function
    ''' <summary>
    ''' Density by case-insensitive fluid name: liquids are linear or cubic in the pressure
    ''' argument, and gases are constants. An unknown name shows a message and returns 0, which
    ''' RecalcPoint then handles as a light fluid.
    ''' </summary>
    Public Function Density(ByVal FluidName As String, ByVal PressurekPa As Double) As Double
        'density is in kg/m^3 and pressure kpa so factor out 1000!
        Select Case FluidName.ToUpper
            Case "MINERAL OIL"
                'http://www.efunda.com/materials/liquids/show_liquid.cfm?Liquid_ID=488
                Density = 867.97 + (0.0004150866 * PressurekPa)
            Case "SEBECATE"
                Density = 912.67 + (0.0007521 * PressurekPa) - (0.0000000016448 * PressurekPa ^ 2) + (0.00000000000000146525 * PressurekPa ^ 3)
            Case "WATER"
                'density of water at 20 degrees and pressure
                Density = 997 + (0.0004 * PressurekPa)
            Case "NITROGEN"
                'density of nitrogen at 20 degree and atm pressure
                Density = 1.17
            Case "AMBIENT AIR"
                'density of air at 20 degree and atm pressure
                Density = 1.2
            Case Else
                MsgBox("unknown fluid!")
        End Select
    End Function

    ''' <summary>
    ''' Concatenates the text of the me, A0 and dist elements, in that order and with no separator,
    ''' then compares its DES-derived hex text with the HashCode element. With several matches of
    ''' one name only the first counts, and a missing element adds nothing.
    ''' </summary>
    Public Function PistonsGood(ByVal PistonXMLtoHash As XElement) As Boolean
        Dim PistonHash, TempStrHash As String
        Dim ns As XNamespace = XNamespace.Get("")
        With PistonXMLtoHash
            TempStrHash = .Descendants(ns.GetName("me")).Value & .Descendants(ns.GetName("A0")).Value & .Descendants(ns.GetName("dist")).Value
        End With
        PistonHash = MakeDesHash(TempStrHash, "CHANGEME")
        If PistonHash = PistonXMLtoHash.Descendants(ns.GetName("HashCode")).Value Then
            PistonsGood = True
        Else
            PistonsGood = False
        End If

    End Function

    ''' <summary>
    ''' Encrypts the ASCII bytes of the data with DES, using the UTF-8 bytes of sKey as both key and
    ''' IV, so sKey must encode to exactly eight bytes or setting Key throws. The output bytes are
    ''' written as hex text; Hex writes a byte below 16 as one character. Non-ASCII characters
    ''' become "?" before encryption.
    ''' </summary>
    Function MakeDesHash(ByVal dataToEncrypt As String, ByVal sKey As String) As String

        Dim bts As Byte()
        Dim cs As System.Security.Cryptography.CryptoStream
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
        Dim desencrypt As System.Security.Cryptography.ICryptoTransform
        Dim EncrByte As Byte()
        Dim EncrString As String
        Dim ms As System.IO.Stream

        bts = System.Text.Encoding.ASCII.GetBytes(dataToEncrypt)
        ms = New System.IO.MemoryStream()
        des.Key = System.Text.Encoding.UTF8.GetBytes(sKey)
        des.IV = System.Text.Encoding.UTF8.GetBytes(sKey)
        desencrypt = des.CreateEncryptor()
        cs = New System.Security.Cryptography.CryptoStream(ms, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)
        cs.Write(bts, 0, bts.Length)
        cs.FlushFinalBlock()
        ReDim EncrByte(CInt(ms.Length))
        ms.Position = 0
        ms.Read(EncrByte, 0, EncrByte.Length)
        EncrString = String.Empty

        For Each someByte As Byte In EncrByte
            EncrString = EncrString & Hex(someByte)
        Next

        ' Closing the crypto stream also closes the memory stream underneath it.
        cs.Close()

        Return EncrString

    End Function
    ''' <summary>
    ''' Repeats MakeDesHash's computation and returns whether the resulting text equals hashString
    ''' exactly; case and length must match.
    ''' </summary>
    Function validateHash(ByVal dataToCheck As String, ByVal sKey As String, ByVal hashString As String) As Boolean
        Dim bts As Byte()
        Dim cs As System.Security.Cryptography.CryptoStream
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
        Dim desencrypt As System.Security.Cryptography.ICryptoTransform
        Dim EncrByte As Byte()
        Dim EncrString As String
        Dim ms As System.IO.Stream

        bts = System.Text.Encoding.ASCII.GetBytes(dataToCheck)
        ms = New System.IO.MemoryStream()
        des.Key = System.Text.Encoding.UTF8.GetBytes(sKey)
        des.IV = System.Text.Encoding.UTF8.GetBytes(sKey)
        desencrypt = des.CreateEncryptor()
        cs = New System.Security.Cryptography.CryptoStream(ms, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)
        cs.Write(bts, 0, bts.Length)
        cs.FlushFinalBlock()
        ReDim EncrByte(CInt(ms.Length))
        ms.Position = 0
        ms.Read(EncrByte, 0, EncrByte.Length)
        EncrString = String.Empty

        For Each someByte As Byte In EncrByte
            EncrString = EncrString & Hex(someByte)
        Next

        If EncrString = hashString Then
            validateHash = True
        Else
            validateHash = False
        End If

        cs.Close()


    End Function

    ' WinVerifyTrust's file and request records (WINTRUST_FILE_INFO, WINTRUST_DATA).
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Unicode)>
    Private Class WinTrustFileInfo
        ''' <summary>
        ''' Filled from the managed layout so WinVerifyTrust can check the record size it was given.
        ''' </summary>
        Public cbStruct As Integer = Runtime.InteropServices.Marshal.SizeOf(GetType(WinTrustFileInfo))
        Public pcwszFilePath As String
        ''' <summary>
        ''' Left as zero so the file is identified by path alone.
        ''' </summary>
        Public hFile, pgKnownSubject As IntPtr
    End Class

    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
    Private Class WinTrustData
        Public cbStruct As Integer = Runtime.InteropServices.Marshal.SizeOf(GetType(WinTrustData))
        Public pPolicyCallbackData, pSIPClientData As IntPtr
        Public dwUIChoice As Integer = 2 'no user interface
        ''' <summary>
        ''' No revocation checking.
        ''' </summary>
        Public fdwRevocationChecks As Integer = 0
        Public dwUnionChoice As Integer = 1 'a file
        Public pFile As IntPtr
        ''' <summary>
        ''' No state action, so no state handle is kept and no closing call is needed afterwards.
        ''' </summary>
        Public dwStateAction As Integer = 0
        Public hWVTStateData, pwszURLReference As IntPtr
        Public dwProvFlags, dwUIContext As Integer
    End Class

    ''' <summary>
    ''' The class is passed by value, but as a reference type it is marshaled as a pointer to its
    ''' fields; LPStruct passes the GUID by pointer.
    ''' </summary>
    Private Declare Unicode Function WinVerifyTrust Lib "wintrust.dll" (ByVal hwnd As IntPtr, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStruct)> ByVal pgActionID As Guid, ByVal pWVTData As WinTrustData) As Integer

    ''' <summary>
    ''' True when Windows finds the file's Authenticode signature valid, from a trusted publisher,
    ''' and the file unaltered since it was signed. Where there is no wintrust.dll it throws.
    ''' </summary>
    Function IsTrustedFile(ByVal fileName As String) As Boolean
        Dim fileInfo As New WinTrustFileInfo With {.pcwszFilePath = fileName}
        Dim data As New WinTrustData
        ' WinTrustData carries the file record only as a pointer, so it is copied into unmanaged
        ' memory sized from cbStruct.
        data.pFile = Runtime.InteropServices.Marshal.AllocHGlobal(fileInfo.cbStruct)
        Try
            Runtime.InteropServices.Marshal.StructureToPtr(fileInfo, data.pFile, False)
            ' WINTRUST_ACTION_GENERIC_VERIFY_V2; 0 means trusted.
            Return WinVerifyTrust(IntPtr.Zero, New Guid("00AAC56B-CD44-11d0-8CC2-00C04FC295EE"), data) = 0
        Finally
            ' DestroyStructure releases the path string that StructureToPtr allocated, and must
            ' run before the block itself is freed.
            Runtime.InteropServices.Marshal.DestroyStructure(data.pFile, GetType(WinTrustFileInfo))
            Runtime.InteropServices.Marshal.FreeHGlobal(data.pFile)
        End Try
    End Function

End Module
