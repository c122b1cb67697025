' Turns the current calculation state into test-point rows, loads unit conversion factors from
' XML, draws the weight stack as a picture, and handles the step, gravity and trim-mass controls.
' ShowStackGraphic builds one set of controls per weight and stores their window handles in
' parallel arrays indexed by weight position. WeightClick searches those arrays to find the
' clicked weight, toggles its Loaded flag and recalculates. UpdateStackGraphic then recolours
' through the same arrays. Because of this, ShowStackGraphic must run for the current TP.WeightSet
' before either of the other two methods. All of them share TP, and AddPoint_Click copies TP's
' values into testPoints.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml

Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReCalcForm runs first so that every TP value copied below is current. Each click appends one
    ''' new row, so pressing twice adds two identical points.
    ''' </summary>
    Private Sub AddPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddPoint.Click
        ReCalcForm(sender, e)

        Dim newrow As DataRow = testPoints.NewRow

        ' On the weight stack tab the row records no target, only "-". On the other tabs it takes
        ' TP.Target.
        If TargetContrlPnl.SelectedTab Is WeightStackPnl Then
            newrow("Target Pressure") = "-"
        Else
            newrow("Target Pressure") = TP.Target
        End If

        ' Only pressure and uncertainty go through NumStr (with 6 and 2 as its second argument).
        ' The other numeric columns keep TP's raw values.
        newrow("Calculated Pressure") = NumStr(TP.Pressure, 6)
        newrow("Uncertainty") = NumStr(TP.Uncertainty, 2)

        newrow("Units") = lblUnits.Text
        newrow("Conversion Factor") = TP.UnitFactor
        newrow("Weights Loaded") = TP.Code
        newrow("Trim Mass (g)") = TP.TrimMass
        newrow("Gravity (m/s²)") = TP.Gravity

        newrow("Gravity Uncert (m/s²)") = TP.GravityUnc

        newrow("Temperature (ºC)") = TP.Temperature
        newrow("Temperature Uncert (ºC)") = TP.TempUnc
        newrow("Head (mm)") = TP.Head
        newrow("Head Uncert (mm)") = TP.HeadUnc
        newrow("Piston") = cboModelRange.Text
        newrow("Weight Set") = cboWeightSet.Text
        newrow("Certificate") = getSelectedDWT().CertNo
        newrow("Test Medium") = cboFluid.Text

        If TargetContrlPnl.SelectedTab.Name = "IntrPnl" Then
            newrow("Repeatability") = txtRepeatability.Text
            newrow("Instr. Type") = cboGaugeIndicator.Text
            newrow("Resolution") = txtResolution.Text
            newrow("On/Off Nominal") = cboOnOffNominal.Text
        Else
            newrow("Repeatability") = 0
            newrow("Instr. Type") = "N/A"
            newrow("Resolution") = 0
            newrow("On/Off Nominal") = "N/A"
        End If

        testPoints.Rows.Add(newrow)

        TestBuilder.testGrid.AutoGenerateColumns = True

        TestBuilder.testGrid.DataSource = testPoints

        TestBuilder.Show()
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Returns a map from unit alias to conversion factor. Built-in units come from standardData,
    ''' and user units come from the file at calvetoFilePath with " (custom)" appended to their
    ''' keys. If any step throws, a message is shown and ExitThread is called. ExitThread does not
    ''' stop this method, so the caller still receives whatever entries were added before the
    ''' failure.
    ''' </summary>
    Public Function getAllUnitConversions() As Dictionary(Of String, Double)
        Dim calvetoNamespace As XNamespace = XNamespace.Get("")
        Dim systemUnitsName As XName = calvetoNamespace.GetName("units")
        Dim unitName As XName = calvetoNamespace.GetName("unitconversion")
        Dim unit_Aliases As XName = calvetoNamespace.GetName("Unit")
        Dim factor As XName = calvetoNamespace.GetName("Factor")

        Dim unitConversions As New Dictionary(Of String, Double)
        ' first load system defaults
        Try
            ' Descendants searches every depth, and Last keeps only the final units element in
            ' document order. If there is no units element at all, Last throws and control goes to
            ' the Catch.
            Dim systemUnits As XElement = standardData.Descendants(systemUnitsName).Last
            Dim systemUnitConversions = From el In systemUnits.Descendants(unitName)
                                        Select (New With {.unit = el.Element(unit_Aliases).Value,
                                                          .factor = el.Element(factor).Value})

            For Each unitConversion In systemUnitConversions
                ' A built-in alias that appears twice makes Add throw, which also ends in the
                ' Catch.
                unitConversions.Add(unitConversion.unit, CDbl(unitConversion.factor))
            Next

            ' now we can load user defined units stored in aplx.xml.
            ' this will bomb out if elem has not sub-elements
            systemUnits = XElement.Load(calvetoFilePath)
            ' Unlike the built-in lookup, this one uses Elements, so only units elements that are
            ' direct children of the loaded root count. The query is lazy, so a missing Unit or
            ' Factor child only fails inside the For Each.
            Dim userUnitConversions = From el In systemUnits.Elements(systemUnitsName).Elements(unitName)
                                        Select (New With {.unit = el.Element(unit_Aliases).Value & " (custom)",
                                                          .factor = el.Element(factor).Value})

            For Each userUnit In userUnitConversions
                ' User units are keyed "name (custom)" as frmUserUnit adds them. Dictionary.Add
                ' throws on a duplicate key, so a repeated user unit, or a factor that CDbl cannot
                ' parse, ends in the Catch below.
                unitConversions.Add(userUnit.unit, CDbl(userUnit.factor))
            Next


        Catch ex As Exception
            MsgBox("CALVETO Pressure was unable to Load Units and must now close. Please contact Example Metrology Services for assistance.")
            Application.ExitThread()
        End Try

        Return unitConversions

    End Function

    ''' <summary>
    ''' Writes an empty aplxdata root, reloads it as a DOM, and appends an installdate element
    ''' holding today's short date, formatted by the current culture. The path is a plain
    ''' concatenation of dir and filename, so dir needs its trailing separator. Any failure only
    ''' shows a message, and the caller cannot tell that the file was not created.
    ''' </summary>
    Private Sub createCALVETOFile(ByVal dir As String, ByVal filename As String)
        Dim xmlDoc As New XmlDocument

        Try

            System.IO.Directory.CreateDirectory(dir)
            ' CreateText overwrites an existing file of the same name.
            Dim fileAPLX As System.IO.StreamWriter = System.IO.File.CreateText(dir & filename)
            'This is what it should look like and where the default data will come in.
            fileAPLX.WriteLine("<aplxdata>")
            fileAPLX.WriteLine("</aplxdata>")
            fileAPLX.Close()
            ' The file is reloaded so that the new element can be added through XmlDocument and
            ' saved as well-formed XML.
            xmlDoc.Load(dir & filename)


            Dim elemInstallDate As XmlElement
            elemInstallDate = xmlDoc.CreateElement("installdate")
            elemInstallDate.InnerText = Today.ToShortDateString
            xmlDoc.DocumentElement.AppendChild(elemInstallDate)

            xmlDoc.Save(dir & filename)
            xmlDoc = Nothing
        Catch ex As Exception
            MsgBox("An error occured when creating an CALVETO data file. Please contact Example Metrology Services. Error Code: CALVETO create")
        End Try
    End Sub

    ''' <summary>
    ''' Many labels share this handler, so a click anywhere on the tester panel behaves the same
    ''' way.
    ''' </summary>
    Private Sub TesterInfoPnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TesterInfoPnl.Click, Label6.Click, Label14.Click, Label19.Click, Label25.Click, _
                                                                                               TestSN.Click, CertNo.Click, CertDate.Click, PressRange.Click, _
                                                                                               Label34.Click

        ' This parses as (X Is Nothing) = False, so the dialog opens only when both a model range
        ' and a weight set are selected.
        If cboModelRange.SelectedItem Is Nothing = False And cboWeightSet.SelectedItem Is Nothing = False Then
            TesterInfo.ShowDialog()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        frmUserUnit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lays each weight out as a left box showing its ID, a right box showing its nominal pressure,
    ''' and a lip underneath. An extra label is used when either text is too long for its box. A
    ''' first pass adds up the box heights so that the stack can be centred vertically, and a second
    ''' pass places the boxes from the bottom upward. After that, the trim mass shapes go above the
    ''' top of the stack and the piston base goes below it.
    ''' </summary>
    Public Sub ShowStackGraphic()
        Dim MaxWidth As Integer
        Dim StackBase As Integer
        ' MaxWidth is the centre line: left boxes end on it and right boxes start on it.
        MaxWidth = WeightsPanel.Width / 2
        Dim WeightColor As System.Drawing.Color
        Dim shapeContainerWt As New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        WeightColor = Color.Gray

        ' The last stack's boxes, labels and shapes are disposed, so their handles are freed.
        For Each oldControl As Control In WeightsPanel.Controls.Cast(Of Control)().ToArray()
            oldControl.Dispose()
        Next
        WeightsPanel.Controls.Clear()

        'resize all the arrays for this weight set.
        Dim nUbnd As Integer = UBound(TP.WeightSet.Weights)
        ReDim LeftHandles(nUbnd)
        ReDim RightHandles(nUbnd)
        ReDim WeightLip(nUbnd)
        ReDim LongNomP(nUbnd)
        ReDim LongID(nUbnd)
        ReDim WeightLeft(nUbnd)
        ReDim WeightRight(nUbnd)

        Dim sizeFont As New Font("Microsoft Sans Serif", 7)
        'check how many weights - if lots we need to pack the weights on the stack more tightly
        Dim margin As Integer = 2
        ' With 28 or more weights (nUbnd > 26), the gap between weights shrinks from 2 to 1.
        If nUbnd > 26 Then
            margin = 1
        End If

        Dim vRatio As Single

        Dim maxMass As Double = 0
        Dim W As Integer
        For W = 0 To nUbnd
            If TP.WeightSet.Weights(W).Mass > maxMass Then
                maxMass = TP.WeightSet.Weights(W).Mass
            End If
        Next W

        'Calculate stack size to centre in panel

        Dim totalHeight As Integer = 0
        Dim WtBox As Size
        Dim vp As Double
        For W = 0 To nUbnd
            ' vp scales each mass to the range 0..8000 relative to the heaviest weight. For
            ' example, with a 10 kg heaviest weight, a 50 g weight gives 40, so its height is 13,
            ' and a 1 kg weight gives 800, so its height is 17.
            vp = TP.WeightSet.Weights(W).Mass * 8000 / maxMass
            If vp < 60 Then
                WtBox.Height = 13
            ElseIf vp < 200 Then
                WtBox.Height = 15
            ElseIf vp < 4000 Then
                WtBox.Height = 17
            Else
                ' For the heaviest weights, height grows with the mass ratio. With nUbnd = 10 and
                ' ratio 1, the result is 11 + 10 − 0.29 = 20.7, which is stored in an integer as
                ' 21.
                WtBox.Height = 11 + (TP.WeightSet.Weights(W).Mass / maxMass) * (10 - nUbnd / 34)
                If nUbnd > 20 Then WtBox.Height = 10 + (TP.WeightSet.Weights(W).Mass / maxMass) * (21 - nUbnd * (1 / 1.75))
            End If

            If nUbnd > 20 Then WtBox.Height -= 3  'make smaller for stacks with many weights
            If WtBox.Height < 12 Then WtBox.Height = 12
            ' These height rules must match the second loop, or the centring will be off. That
            ' loop's extra below-1000 band also yields 17, so the two loops agree.
            totalHeight += WtBox.Height + margin

        Next W
        totalHeight += 45

        Dim Bottom As Integer
        ' Bottom starts at the y position of the stack base and moves up as each weight is placed.
        ' StackBase keeps the starting value for the parts drawn underneath.
        Bottom = WeightsPanel.Height / 2 + totalHeight / 2 - 25
        StackBase = Bottom

        Dim idCharWidth As Single
        For W = 0 To nUbnd
            Dim Left As Integer
            Dim vp2 As Double = TP.WeightSet.Weights(W).Mass * 8000 / maxMass

            If vp2 < 60 Then
                WtBox.Width = 15
                WtBox.Height = 13
                vRatio = 0
            ElseIf vp2 < 200 Then
                WtBox.Width = 25
                WtBox.Height = 15
                vRatio = 1
            ElseIf vp2 < 1000 Then
                WtBox.Width = 40
                WtBox.Height = 17
                vRatio = 2
            ElseIf vp2 < 4000 Then
                WtBox.Width = 50
                WtBox.Height = 17
                vRatio = 2.5
            Else
                WtBox.Width = 70
                vRatio = 2.7
                WtBox.Height = 11 + (TP.WeightSet.Weights(W).Mass / maxMass) * (10 - nUbnd / 34)
                If nUbnd > 20 Then WtBox.Height = 10 + (TP.WeightSet.Weights(W).Mass / maxMass) * (21 - nUbnd * (1 / 1.75))
            End If

            If nUbnd > 20 Then WtBox.Height -= 3  'make smaller for stacks with many weights
            If WtBox.Height < 12 Then WtBox.Height = 12
            Dim tooWide As Boolean = False
            Dim id As String = TP.WeightSet.Weights(W).ID
            ' Width is judged at 3 pixels per character, with one character removed if the ID
            ' contains a dot. With a 15-pixel box the limit is 5 pixels, so "5" fits (3) but "20"
            ' (6) moves to LongID, drawn at x = 5.
            idCharWidth = Len(id)
            If InStr(id, ".") Then idCharWidth -= 1
            If idCharWidth * 3 > WtBox.Width - 10 Then tooWide = True

            WeightLeft(W) = New WeightBox
            WeightLip(W) = New WeightBox

            LongID(W) = New Label

            With WeightLeft(W)
                If Not tooWide Then .Text = TP.WeightSet.Weights(W).ID
                .Size = WtBox
                .BackColor = WeightColor
                Left = MaxWidth - WtBox.Width
                ' Bottom moves up before each placement, so weight 0 is the lowest on screen.
                Bottom = Bottom - margin - WtBox.Height
                .Location = New Point(Left, Bottom)
                WeightsPanel.Controls.Add(WeightLeft(W))
                ' Reading Handle creates the window handle now. WeightClick later matches the
                ' sender against these stored values.
                LeftHandles(W) = .Handle
            End With

            AddHandler WeightLeft(W).MouseClick, AddressOf WeightClick

            With WeightLip(W)
                .Top = Bottom - margin - WtBox.Height
                .Location = New Point(Left - vRatio, Bottom)
                ' The lip overhangs each box by vRatio. For a 40-pixel box with vRatio 2, it runs
                ' from MaxWidth − 42 to MaxWidth + 42 and is 17 / 2.75 ≈ 6 pixels tall.
                .Width = CInt(WtBox.Width + vRatio) * 2
                .Height = WtBox.Height / 2.75
                .BackColor = WeightColor
            End With

            With LongID(W)
                If tooWide Then .Text = id
                .AutoSize = True
                .Font = sizeFont
                .BackColor = Color.Transparent
                .ForeColor = Color.Black
                .Location = New Point(5, Bottom)
            End With

            If tooWide Then
                WeightsPanel.Controls.Add(LongID(W))
            End If

            'Right hand column
            Dim nomPTooWide As Boolean = False
            ' The right-hand text is the weight's NomP scaled by the piston's NomPFactor, measured
            ' with the same 3-pixels-per-character rule.
            Dim nomPStr As String = (TP.WeightSet.Weights(W).NomP * TP.Piston.NomPFactor).ToString
            Dim nomPWidth As Single = Len(nomPStr)
            If InStr(nomPStr, ".") Then nomPWidth -= 1
            If nomPWidth * 3 > WtBox.Width - 10 Then nomPTooWide = True

            WeightRight(W) = New WeightBox
            LongNomP(W) = New Label
            With WeightRight(W)
                If Not nomPTooWide Then .Text = nomPStr
                .Size = WtBox
                .BackColor = WeightColor
                .Location = New Point(MaxWidth, Bottom)
                WeightsPanel.Controls.Add(WeightRight(W))
                RightHandles(W) = .Handle
            End With

            AddHandler WeightRight(W).MouseClick, AddressOf WeightClick

            ' Boxes under 15 pixels tall switch to the 7-point font.
            If WtBox.Height < 15 Then
                WeightLeft(W).Font = sizeFont
                WeightRight(W).Font = sizeFont
            End If

            ' Because the lip is added after its two boxes, it sits behind them in z-order. Only
            ' its overhang on each side is visible.
            WeightsPanel.Controls.Add(WeightLip(W))

            With LongNomP(W)
                If nomPTooWide Then .Text = nomPStr
                .AutoSize = True
                .Font = sizeFont
                .BackColor = Color.Transparent
                .ForeColor = Color.Black
                .Location = New Point(MaxWidth + WtBox.Width + 4, Bottom)
            End With

            If nomPTooWide Then
                WeightsPanel.Controls.Add(LongNomP(W))
            End If

        Next W


        'Column for trimmass
        Dim LeftRect As New Microsoft.VisualBasic.PowerPacks.RectangleShape
        ' When the loop ends, Bottom is the top of the stack, so the trim mass shapes are
        ' positioned relative to it.
        Dim LeftOval As New Microsoft.VisualBasic.PowerPacks.OvalShape
        Dim lblLine As Label
        lblLine = New Label
        Dim lblTrimSquare As Label
        lblTrimSquare = New Label

        Dim lblS As Label
        lblS = New Label

        ' The shapes are placed in shapeContainerWt, which UpdateStackGraphic later finds by type
        ' and shows or hides.
        shapeContainerWt.Parent = WeightsPanel
        LeftRect.Parent = shapeContainerWt
        LeftOval.Parent = shapeContainerWt

        With LeftRect
            .FillColor = Color.DarkRed
            .Size = New Size(15, 12)
            .FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
            .Location = New Point(MaxWidth - 8, Bottom - 16)

            'Test for large stacks - put trim off to the right

            If Bottom < 35 Then .Location = New Point(140, 20)

            .Visible = True
        End With


        With LeftOval
            .FillColor = Color.DarkRed
            .Size = New Size(8, 9)
            .Location = New Point(MaxWidth - 5, Bottom - 26)

            'Test for large stacks - put trim off to the right
            If Bottom < 35 Then .Location = New Point(143, 10)

            .FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
            .Visible = True
        End With


        With lblLine
            .BackColor = Color.Silver
            .AutoSize = True
            .Location = New Point(MaxWidth + 9, Bottom - 17)

            'Test for large stacks - put trim off to the right
            If Bottom < 35 Then .Location = New Point(100, 34)

            .Font = New Font("Microsoft Sans Serif", 8)
            .Visible = True
            WeightsPanel.Controls.Add(lblLine)
            ' The handle is kept so that UpdateStackGraphic can find this label again and write
            ' the trim mass into it.
            lblTrimHandle = lblLine.Handle
        End With

        'Start the buoyancy column
        With lblTrimSquare
            .BackColor = Color.DarkRed
            .Size = New Size(30, 15)
            .Text = TP.Piston.strNomP
            ' With an adaptor, the base square moves up 3 pixels and its nominal pressure text is
            ' cleared.
            If TP.WeightSet.hasAdaptor Then
                StackBase -= 3
                .Text = ""
            End If
            .Location = New Point(MaxWidth - 15, StackBase)
            .ForeColor = Color.White
            .TextAlign = ContentAlignment.MiddleCenter
            .BorderStyle = BorderStyle.FixedSingle
            .Visible = True
            .Font = sizeFont
        End With

        With lblS
            .BackColor = Color.DarkRed
            .Size = New Size(15, 30)
            .BorderStyle = BorderStyle.FixedSingle
            ' The vertical bar sits directly under the 15-pixel-tall base square.
            .Location = New Point(MaxWidth - 8, StackBase + 15)
        End With

        'Labels for the two columns, to show pressure, units and serial number
        lblNomUnits = New Label
        With lblNomUnits
            .Font = sizeFont
            .Size = New Size(140, 18)
            .Location = New Point(85, StackBase + 60)
            .TextAlign = ContentAlignment.BottomLeft
            .Text = "Nominal Pressures in " & TP.WeightSet.units
        End With

        lblID = New Label
        With lblID
            .Font = sizeFont
            .Size = New Size(60, 18)
            .Location = New Point(5, StackBase + 60)
            .TextAlign = ContentAlignment.BottomRight

            .Text = "Weight ID"
        End With

        lblPistSN = New Label
        With lblPistSN
            .Font = sizeFont
            .Size = New Size(150, 18)
            .Location = New Point(MaxWidth - 75, StackBase + 40)
            .TextAlign = ContentAlignment.BottomCenter
            ' The serial number label stays blank when there is no piston.
            If Not (TP.Piston Is Nothing) Then
                .Text = TP.Piston.SerialNumber
            End If

        End With

        With WeightsPanel.Controls
            .Add(lblTrimSquare)
            .Add(lblS)
            .Add(lblNomUnits)
            .Add(lblID)
            .Add(lblPistSN)
        End With

    End Sub

    ''' <summary>
    ''' Colours each weight's three controls dark red when it is loaded and grey when it is not. The
    ''' trim mass shapes and the trim text label are shown only when TP.TrimMass is non-zero. It
    ''' reads WeightLeft, WeightRight and WeightLip by weight index, so those arrays must match the
    ''' current weight set.
    ''' </summary>
    Public Sub UpdateStackGraphic()
        'if weight is loaded - show as dark red
        'if instack = true
        'then weight is loaded
        Dim z As Integer
        Dim W As Integer

        For W = 0 To UBound(TP.WeightSet.Weights)

            If TP.WeightSet.Weights(W).Loaded = True Then
                WeightRight(W).BackColor = System.Drawing.Color.DarkRed
                WeightLeft(W).BackColor = System.Drawing.Color.DarkRed
                WeightLip(W).BackColor = System.Drawing.Color.DarkRed
            Else
                WeightRight(W).BackColor = System.Drawing.Color.Gray
                WeightLeft(W).BackColor = System.Drawing.Color.Gray
                WeightLip(W).BackColor = System.Drawing.Color.Gray
            End If
        Next W

        Dim gotTrimMass As Boolean = False

        If TP.TrimMass <> 0 Then
            gotTrimMass = True
        End If

        'look for container and set visibility of container
        Dim nctrls As Integer = WeightsPanel.Controls.Count - 1

        For z = 0 To nctrls
            If TypeOf (WeightsPanel.Controls(z)) Is Microsoft.VisualBasic.PowerPacks.ShapeContainer Then
                WeightsPanel.Controls(z).Visible = gotTrimMass
            End If

            ' The trim label is identified by the handle saved in ShowStackGraphic, not by its
            ' position in the collection.
            If WeightsPanel.Controls(z).Handle = lblTrimHandle Then
                WeightsPanel.Controls(z).Text = TP.TrimMass.ToString & "g"
                WeightsPanel.Controls(z).Visible = gotTrimMass
            End If
        Next z

    End Sub

    ''' <summary>
    ''' When another tab is open, a click only switches to the weight stack tab and loads nothing.
    ''' On the weight stack tab, the clicked box's handle is looked up in both handle arrays. The
    ''' matching weight's Loaded flag is flipped, and then Recode, RecalcPoint and DisplayResults
    ''' update the result.
    ''' </summary>
    Public Sub WeightClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim weightHandle As Long
        Dim x As Integer
        Dim weightColor, stackColor As System.Drawing.Color
        Dim weightLabel As WeightBox
        weightLabel = sender
        weightHandle = weightLabel.Handle
        weightColor = Color.DarkRed
        stackColor = Color.Gray

        If Not TargetContrlPnl.SelectedTab.Equals(WeightStackPnl) Then
            TargetContrlPnl.SelectedTab = WeightStackPnl

        Else

            ' Exit For leaves x at the matching index, since the left and right boxes of a weight
            ' share the same position.
            For x = 0 To UBound(LeftHandles)
                If LeftHandles(x) = weightHandle Or RightHandles(x) = weightHandle Then Exit For
            Next x

            If TP.WeightSet.Weights(x).Loaded = True Then
                TP.WeightSet.Weights(x).Loaded = False
            Else
                TP.WeightSet.Weights(x).Loaded = True
            End If
            TP.Recode()
            RecalcPoint(TP, 2)
            DisplayResults()

        End If

    End Sub

    Private Sub btnGravity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGravity.Click
        ' Disposing the default instance first makes the next reference create a fresh form. The
        ' dialog opens just above and left of the button, and the form is recalculated once it
        ' closes.
        frmGravity.Dispose()
        frmGravity.StartPosition = FormStartPosition.Manual
        frmGravity.Location = btnGravity.PointToScreen(New Point(-10, -10))
        frmGravity.ShowDialog(Me)
        ReCalcForm(sender, e)
    End Sub

    ''' <summary>
    ''' The two checkboxes mirror each other. Setting the other box fires its handler, which assigns
    ''' this box the value it already has, so no further CheckedChanged event fires and the exchange
    ''' stops.
    ''' </summary>
    Private Sub chkTrimMasses1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTrimMasses1.CheckedChanged
        If chkTrimMasses1.Checked Then
            TP.HaveTrimMasses = True
            chkTrimMasses2.Checked = True
        Else
            TP.HaveTrimMasses = False
            chkTrimMasses2.Checked = False
        End If
    End Sub

    Private Sub chkTrimMasses2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTrimMasses2.CheckedChanged
        If chkTrimMasses2.Checked Then
            TP.HaveTrimMasses = True
            chkTrimMasses1.Checked = True
        Else
            TP.HaveTrimMasses = False
            chkTrimMasses1.Checked = False
        End If
    End Sub

    Private Sub radPercent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radPercent.CheckedChanged
        radPercent.TabStop = False
    End Sub

    Private Sub radPressureUnits_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radPressureUnits.CheckedChanged
        radPressureUnits.TabStop = False
    End Sub

    ''' <summary>
    ''' The uncertainty caption mentions the device under test only on the instrument tab.
    ''' </summary>
    Private Sub TargetContrlPnl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetContrlPnl.SelectedIndexChanged
        ReCalcForm(sender, e)

        If TargetContrlPnl.SelectedTab Is IntrPnl Then
            Label46.Text = "95% confidence (k=2) incl. DUT"
        Else
            Label46.Text = "95% confidence (k=2)"
        End If

    End Sub

    ''' <summary>
    ''' The first click reveals the step box, filled with the current target. Later clicks add the
    ''' step to the target: for example, 100 + 10 gives 110. Val reads only a leading number and
    ''' returns 0 for text without one.
    ''' </summary>
    Private Sub btnStepUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStepUp.Click
        If txtStep.Visible = False Then
            txtStep.Visible = True
            lblStep.Visible = True
            txtStep.Text = txtTarget.Text
            txtStep.Focus()
            txtStep.SelectAll()
        Else
            txtTarget.Text = Val(txtTarget.Text) + Val(txtStep.Text)
            TP.Target = txtTarget.Text
            ReCalcForm(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' This is the same as stepping up, but it subtracts the step: for example, 100 − 10 gives 90.
    ''' </summary>
    Private Sub btnStepDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStepDown.Click
        If txtStep.Visible = False Then
            txtStep.Visible = True
            lblStep.Visible = True
            txtStep.Text = txtTarget.Text
            txtStep.Focus()
            txtStep.SelectAll()
        Else
            txtTarget.Text = Val(txtTarget.Text) - Val(txtStep.Text)
            TP.Target = txtTarget.Text
            ReCalcForm(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The gauge tab has its own target and step boxes, but it writes to the same TP.Target.
    ''' </summary>
    Private Sub btnStepUpGauge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStepUpGauge.Click
        If txtStepGauge.Visible = False Then
            txtStepGauge.Visible = True
            lblStepGauge.Visible = True
            txtStepGauge.Text = txtTargetGauge.Text
            txtStepGauge.Focus()
            txtStepGauge.SelectAll()
        Else
            txtTargetGauge.Text = Val(txtTargetGauge.Text) + Val(txtStepGauge.Text)
            TP.Target = txtTargetGauge.Text
            ReCalcForm(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' This is the gauge counterpart of stepping down, subtracting txtStepGauge from
    ''' txtTargetGauge.
    ''' </summary>
    Private Sub btnStepDownGauge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStepDownGauge.Click
        If txtStepGauge.Visible = False Then
            txtStepGauge.Visible = True
            lblStepGauge.Visible = True
            txtStepGauge.Text = txtTargetGauge.Text
            txtStepGauge.Focus()
            txtStepGauge.SelectAll()
        Else
            txtTargetGauge.Text = Val(txtTargetGauge.Text) - Val(txtStepGauge.Text)
            TP.Target = txtTargetGauge.Text
            ReCalcForm(sender, e)
        End If
    End Sub
End Class
