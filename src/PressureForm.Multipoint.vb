' Runs the form's multipoint mode: switching between single-point and multipoint layouts, building
' a list of target pressures in the pointsList grid, and turning that list into rows of the
' testPoints table shown in TestBuilder. Each listed point is computed by cloning the shared TP
' template, setting its target and tolerance, and passing it to RecalcPoint, whose alarm fields
' decide whether the point is kept, highlighted or skipped. The grid's empty cells hold the
' placeholder "Enter a new value", which the grid event handlers below put back and clear, and
' which the batch step skips, so that exact text must match in all of them. The rest reads and
' writes XML data files: merging unit conversions into the file at calvetoFilePath and exporting
' copies of it with some sections stripped.
Imports System.Drawing.Color 'needed to set background /foreground colour of items
Imports System.Text.RegularExpressions ' needed to parse string to split digits from letters
Imports System
Imports System.IO
Imports System.Xml.Linq 'needed to save changes to XMLfile
Imports System.Security.Permissions
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class PressureForm

    ''' <summary>
    ''' MultiPanel.Enabled is the mode flag: disabled means single-point, so this click enters
    ''' multipoint, and enabled means it returns to single-point. BatchRun_Click and
    ''' linklbl_LinkClicked also reach this handler through PerformClick.
    ''' </summary>
    Private Sub snglmultiBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snglmultiBtn.Click
        If Not MultiPanel.Enabled Then
            MultiPanel.Enabled = True
            targPnl1.Enabled = False
            targPnl1.Visible = False
            targPnl2.Enabled = False
            targPnl2.Visible = False
            WeightsPanel.Enabled = False

            MultiPanel.BringToFront()
            ' MultiPanel takes the place of the weights panel, and the tolerance and result panels
            ' take the places of the two hidden target panels.
            MultiPanel.Location = WeightsPanel.Location
            ' Detaching WeightStackPnl takes its tab out of TargetContrlPnl; the other branch puts
            ' it back at tab index 1, so that position is fixed there and not remembered.
            WeightStackPnl.Parent = Nothing

            snglmultiBtn.Text = "Switch to SinglePoint Mode"
            AddPoint.Enabled = False


            MultiPanel.Visible = True

            'move the tolerance and result panels
            TolPanel.Location = targPnl1.Location
            ResPanel.Location = targPnl2.Location
            resultSubPnl.Visible = False
        Else

            WeightsPanel.Enabled = True
            txtTarget.Enabled = True
            WeightsPanel.BringToFront()
            MultiPanel.Enabled = False
            ' Reinserts the tab page that was detached on entry to multipoint mode.
            TargetContrlPnl.TabPages.Insert(1, WeightStackPnl)
            targPnl1.Enabled = True
            targPnl1.Visible = True
            targPnl2.Enabled = True
            targPnl2.Visible = True
            'move the tolerance and result panels
            TolPanel.Location = New Point(9, 115)
            ResPanel.Location = New Point(9, 103)
            resultSubPnl.Visible = True
            AddPoint.Enabled = True

            snglmultiBtn.Text = "Switch to MultiPoint Mode"

        End If


    End Sub

    Private Sub Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Generate.Click
        'generates cumulative presures which are added to the list in a 
        'datagridview control

        If Val(minP.Text) > Val(maxP.Text) Then
            MsgBox("The minimum pressure must be lower than the maximum pressure")
            Exit Sub
        ElseIf minP.Text = "" Or maxP.Text = "" Or incrP.Text = "" Then
            MsgBox("All fields (minimum pressure, maximum pressure and increment) must have values")
            Exit Sub
        ElseIf Val(incrP.Text) = 0 Then
            MsgBox("The increment must not be zero")
            Exit Sub
        Else
            ' Decimal keeps steps such as 0.1 exact, so each point is the value typed and the
            ' maximum is reached.
            Dim min As Decimal
            Dim max As Decimal
            Dim incr As Decimal
            ' Falling mode swaps the ends and negates the step, so min 0, max 10 and increment 2.5
            ' give 10, 7.5, 5, 2.5, 0. Rising gives 0, 2.5, 5, 7.5, 10. A negative increment typed
            ' in rising mode makes a loop that runs zero times.
            If RisingRadio.Checked Then
                min = minP.Text
                max = maxP.Text
                incr = incrP.Text
            ElseIf FallingRadio.Checked Then
                min = maxP.Text
                max = minP.Text
                incr = -incrP.Text
            Else 'rising/falling
                min = minP.Text
                max = maxP.Text
                incr = incrP.Text

            End If

            For setPoint As Decimal = min To max Step incr
                pointsList.Rows.Add(setPoint)
            Next

            ' Rise/fall mirrors the list back down without repeating the top. Rows.Count includes
            ' the grid's new row, which is why the copy starts at Count - 3, the row just below
            ' the maximum. Starting from an empty grid with 0..10 step 2.5, Count is 6 and rows 3
            ' to 0 are copied, giving 0, 2.5, 5, 7.5, 10, 7.5, 5, 2.5, 0. The loop runs down to
            ' row 0, so any rows already in the grid before Generate are mirrored as well.
            If RiseFallRadio.Checked Then
                Dim listCount As Integer = pointsList.Rows.Count
                For i As Integer = listCount - 3 To 0 Step -1
                    pointsList.Rows.Add(pointsList.Rows(i).Cells(0).Value)
                Next
            End If
        End If

    End Sub

    Private Sub InsertPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertPointToolStripMenuItem.Click
        ' Insert point before the right clicked point from right click menu
        Dim menu As ToolStripMenuItem = sender
        Dim owner As ToolStrip = menu.Owner

        ' The context menu opens at the mouse, so its top-left corner, converted into grid
        ' coordinates, stands for the point that was right-clicked, and HitTest turns that into a
        ' row.
        Dim pointInMenuScreenPos = owner.PointToScreen(New Point(0, 0))
        Dim pointInGridScreenPos = pointsList.PointToScreen(New Point(0, 0))
        Dim hti = pointsList.HitTest(pointInMenuScreenPos.X - pointInGridScreenPos.X, pointInMenuScreenPos.Y - pointInGridScreenPos.Y)
        ' Below the rows there is no point to insert before.
        If hti.RowIndex < 0 Then Exit Sub

        Dim rw As DataGridViewRow = pointsList.Rows(hti.RowIndex)
        ' Inserting at that index pushes the clicked row down by one, so rw.Index - 1 is the new
        ' row. RowsAdded has already given the new row the placeholder, and it is cleared here so
        ' that typing starts in an empty cell; BeginEdit(True) then opens the editor.
        pointsList.Rows.Insert(hti.RowIndex)

        pointsList.ClearSelection()
        pointsList.CurrentCell = pointsList.Rows(rw.Index - 1).Cells(0)
        pointsList.Rows(rw.Index - 1).Cells(0).Value = ""

        pointsList.BeginEdit(True)

    End Sub

    Private Sub DeletePointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeletePointToolStripMenuItem.Click
        ' Delete point from right-click menu

        Dim menu As ToolStripMenuItem = sender
        Dim owner As ToolStrip = menu.Owner
        ' Finds the clicked row the same way as the insert handler.
        Dim pointInMenuScreenPos = owner.PointToScreen(New Point(0, 0))
        Dim pointInGridScreenPos = pointsList.PointToScreen(New Point(0, 0))
        Dim hti = pointsList.HitTest(pointInMenuScreenPos.X - pointInGridScreenPos.X, pointInMenuScreenPos.Y - pointInGridScreenPos.Y)
        ' The grid's uncommitted new row cannot be removed, so it is left in place, and below the
        ' rows there is no point.
        If hti.RowIndex >= 0 AndAlso Not pointsList.Rows(hti.RowIndex).IsNewRow Then
            pointsList.Rows.Remove(pointsList.Rows(hti.RowIndex))
        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Cleared by any alarmed point, and it decides whether the user is asked before the batch
        ' is kept.
        Dim allpointsOK As Boolean = True 'detects if any values get alarms
        'lists values in the table that are going to be for the batch

        Dim tol As String 'stores the tolerance from the textbox on the TP form

        Dim tempTestPoints As DataTable


        'Check if there are inputs on the two left hand panels.
        CheckInputs()

        Dim batchmsg As MsgBoxResult


        ' An InvalidCastException in the loop, such as a non-numeric tolerance, ends the click
        ' with a message and nothing added to testPoints; highlights already set stay.
        Try

            'clone points related to a batch in multipoint mode into the Tempdatatable
            tempTestPoints = testPoints.Clone

            For Each row As DataGridViewRow In pointsList.Rows
                ' Skips blank cells, cells still showing the placeholder and the new row, whose
                ' value reads as "".
                If CStr(row.Cells(0).Value) = "" Or CStr(row.Cells(0).Value) = "Enter a new value" Then
                Else
                    Dim testpoint As Module1.TestPoint

                    ' Set the tolerance:
                    Select Case TargetContrlPnl.SelectedTab.Name
                        Case "TargPressPnl"
                            tol = txtTolerance.Text
                            'Check if the tolerance is set in percent or units
                            If radPercent.Checked Then
                                ' A percent tolerance scales with each point: 0.5 % at a target of
                                ' 200 gives 0.5 / 100 × 200 = 1.
                                TP.Tolerance = CSng(tol) / 100 * CSng(row.Cells(0).Value)
                            Else
                                TP.Tolerance = CSng(tol)
                            End If

                        Case "IntrPnl"
                            If cboOnOffNominal.SelectedIndex = 1 Then
                                ' With on/off nominal index 1, the tolerance is an eighth of the
                                ' resolution, so a resolution of 0.01 gives 0.00125.
                                TP.Tolerance = CSng(txtResolution.Text) / 8
                            Else
                                TP.Tolerance = CSng(txtOffNominalTolerance.Text)
                            End If
                    End Select


                    ' Each point works on its own clone, so its target and results do not change
                    ' TP. Alarm1, Alarm2, Pressure and the other fields read below are only read
                    ' after RecalcPoint has run on the clone.
                    testpoint = TP.Clone

                    testpoint.Target = row.Cells(0).Value
                    RecalcPoint(testpoint, 1)
                    Dim batchRow As DataRow = tempTestPoints.NewRow

                    ' Zero is tested before either alarm, so a zero target is always added and
                    ' never highlighted, with Calculated Pressure and Head written as 0.
                    If testpoint.Target = 0 Then
                        'if zero then add the zero but don't calc the pressure
                        row.Cells(0).Style.ForeColor = Color.Black
                        row.Cells(0).Style.Font = New Font(pointsList.DefaultCellStyle.Font, FontStyle.Regular)
                        batchRow("Target Pressure") = testpoint.Target
                        batchRow("Calculated Pressure") = 0
                        batchRow("Uncertainty") = NumStr(testpoint.Uncertainty, 2)
                        batchRow("Units") = cboUnits.Text
                        batchRow("Conversion Factor") = testpoint.UnitFactor
                        batchRow("Weights Loaded") = testpoint.Code
                        batchRow("Trim Mass (g)") = testpoint.TrimMass
                        batchRow("Gravity (m/s²)") = testpoint.Gravity
                        batchRow("Gravity Uncert (m/s²)") = testpoint.GravityUnc
                        batchRow("Temperature (ºC)") = testpoint.Temperature
                        batchRow("Temperature Uncert (ºC)") = testpoint.TempUnc
                        batchRow("Head (mm)") = 0
                        batchRow("Head Uncert (mm)") = testpoint.HeadUnc
                        batchRow("Piston") = cboModelRange.Text
                        batchRow("Weight Set") = cboWeightSet.Text
                        batchRow("Certificate") = getSelectedDWT.CertNo
                        batchRow("Test Medium") = cboFluid.Text
                        ' Instrument fields are filled only when the instrument tab is the one
                        ' selected; otherwise they are written as 0 or "N/A".
                        If TargetContrlPnl.SelectedTab.Name = "IntrPnl" Then
                            batchRow("Repeatability") = txtRepeatability.Text
                            batchRow("Instr. Type") = cboGaugeIndicator.Text
                            batchRow("Resolution") = txtResolution.Text
                            batchRow("On/Off Nominal") = cboOnOffNominal.Text
                        Else
                            batchRow("Repeatability") = 0
                            batchRow("Instr. Type") = "N/A"
                            batchRow("Resolution") = 0
                            batchRow("On/Off Nominal") = "N/A"
                        End If
                        tempTestPoints.Rows.Add(batchRow)

                    ElseIf testpoint.Alarm1 <> "" Then
                        'Warning: the target is outside the range of the tester
                        'List the row with red text and go to the next row
                        row.Cells(0).Style.ForeColor = Color.Red
                        row.Cells(0).Style.Font = New Font(pointsList.DefaultCellStyle.Font, FontStyle.Bold)
                        allpointsOK = False
                    ElseIf testpoint.Alarm2 <> "" Then
                        'Warning: the weights cannot reach the target within the tolerance
                        'List the row with green text and go to the next row
                        row.Cells(0).Style.ForeColor = Color.Green
                        row.Cells(0).Style.Font = New Font(pointsList.DefaultCellStyle.Font, FontStyle.Bold)
                        allpointsOK = False
                    Else 'no calibration problems occur for this pressure

                        ' Same columns as the zero case, except Calculated Pressure and Head come
                        ' from the computed point.
                        row.Cells(0).Style.ForeColor = Color.Black
                        row.Cells(0).Style.Font = New Font(pointsList.DefaultCellStyle.Font, FontStyle.Regular)
                        batchRow("Target Pressure") = testpoint.Target
                        batchRow("Calculated Pressure") = NumStr(testpoint.Pressure, 6)
                        batchRow("Uncertainty") = NumStr(testpoint.Uncertainty, 2)
                        batchRow("Units") = cboUnits.Text
                        batchRow("Conversion Factor") = testpoint.UnitFactor
                        batchRow("Weights Loaded") = testpoint.Code
                        batchRow("Trim Mass (g)") = testpoint.TrimMass
                        batchRow("Gravity (m/s²)") = testpoint.Gravity
                        batchRow("Gravity Uncert (m/s²)") = testpoint.GravityUnc
                        batchRow("Temperature (ºC)") = testpoint.Temperature
                        batchRow("Temperature Uncert (ºC)") = testpoint.TempUnc
                        batchRow("Head (mm)") = testpoint.Head
                        batchRow("Head Uncert (mm)") = testpoint.HeadUnc
                        batchRow("Piston") = cboModelRange.Text
                        batchRow("Weight Set") = cboWeightSet.Text
                        batchRow("Certificate") = getSelectedDWT.CertNo
                        batchRow("Test Medium") = cboFluid.Text
                        If TargetContrlPnl.SelectedTab.Name = "IntrPnl" Then
                            batchRow("Repeatability") = txtRepeatability.Text
                            batchRow("Instr. Type") = cboGaugeIndicator.Text
                            batchRow("Resolution") = txtResolution.Text
                            batchRow("On/Off Nominal") = cboOnOffNominal.Text
                        Else
                            batchRow("Repeatability") = 0
                            batchRow("Instr. Type") = "N/A"
                            batchRow("Resolution") = 0
                            batchRow("On/Off Nominal") = "N/A"
                        End If
                        tempTestPoints.Rows.Add(batchRow)

                    End If

                End If

            Next

            batchmsg = MsgBoxResult.Yes 'if all pointsOK then ask no further questions and create the datatable
            If allpointsOK = False Then

                'Ask user to continue with the rest of the pressures
                batchmsg = MsgBox("Some test points were unable to be calculated with the selected tester and weights, within the specified tolerance. " _
                                  & vbCrLf & "These points are highlighted in the list. " _
                                  & vbCrLf & vbCrLf & "Tips to prevent this occurring:" _
                                  & vbCrLf & "- For points highlighted green, broaden the target tolerance. or allow trim masses if you have them." _
                                  & vbCrLf & "- For points highlighted red, the target is outside the range of the tester. Use a different tester for these points if possible." _
                                  & vbCrLf & vbCrLf & "Do you want to continue with the remaining points?" _
                                  , MsgBoxStyle.YesNo, "Unable to calculate some points")
            End If


            'Begin to add rows to the testPoints datatable
            If batchmsg = MsgBoxResult.Yes Then
                ' A DataRow belongs to one table, so each row is copied by value into a new
                ' testPoints row instead of being added directly.
                For Each tempRow As DataRow In tempTestPoints.Rows

                    Dim ActRow As DataRow = testPoints.NewRow
                    ActRow.ItemArray = tempRow.ItemArray ' testpoints takes the data from the temp data table
                    testPoints.Rows.Add(ActRow)

                Next

                'now assign the testGrid datasource to the testPoints dataTable 
                TestBuilder.testGrid.AutoGenerateColumns = True
                ' Rebinding on every click makes TestBuilder's grid show the whole testPoints
                ' table, including rows added by earlier clicks.
                TestBuilder.testGrid.DataSource = testPoints
                TestBuilder.Show() 'in case the testBuilder wasn't open when "add values" was clicked
            Else
                Exit Sub
            End If


        Catch err2 As InvalidCastException 'need an exception here if no target points are entered in the datarid view
            MsgBox("The points could not be added: check that the tolerance and each point are numbers.")
        End Try

    End Sub

    Private Sub ShowTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTable.Click
        TestBuilder.Show()
        TestBuilder.BringToFront()
    End Sub

    Private Sub pointsList_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles pointsList.DefaultValuesNeeded
        ' Gives the grid's new row the placeholder as soon as the user moves into it.
        e.Row.Cells(0).Value = "Enter a new value"
    End Sub

    Private Sub pointsList_CellParsing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellParsingEventArgs) Handles pointsList.CellParsing

        ' Any non-numeric entry other than the placeholder is stored as "0", so typing "abc" later
        ' becomes a zero-target row that is added with Calculated Pressure 0.
        If Not IsNumeric(e.Value) And (CStr(e.Value) <> "Enter a new value") Then
            e.Value = "0" 'prevent any invalid data being input by triggering default value
            e.ParsingApplied = True ' stop the normal parsing 
        End If
        ' Editing a cell clears the red or green highlight from the last batch check, because the
        ' new value has not been checked yet.
        pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Black
        pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.Font = New Font(pointsList.DefaultCellStyle.Font, FontStyle.Regular)

    End Sub

    Private Sub Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click
        pointsList.Rows.Clear()
    End Sub

    Private Sub pointsList_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles pointsList.RowsAdded

        ' Only the first row of the added block is checked. Generate adds one row per call, so
        ' each of its rows is checked; rows with a value keep it, and the empty row made by the
        ' insert handler gets the placeholder.
        If CStr(pointsList.Rows(e.RowIndex).Cells(0).Value) = "" Then
            pointsList.Rows(e.RowIndex).Cells(0).Value = "Enter a new value"
        End If

    End Sub

    Private Sub pointsList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles pointsList.CellClick

        ' Clicking the placeholder clears it before editing starts, so typed text does not follow
        ' it. A click on a header is not on a row.
        If e.RowIndex >= 0 AndAlso CStr(pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = "Enter a new value" Then
            pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            ' False opens the editor without selecting the cell's contents.
            pointsList.BeginEdit(False)
        End If
    End Sub

    Private Sub pointsList_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles pointsList.CellLeave
        ' Puts the placeholder back when a cell is left empty, so a blank point always shows the
        ' prompt, and the batch step skips it either way.
        If CStr(pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = "" Then
            pointsList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "Enter a new value"
        End If
    End Sub

    Private Sub ResetTB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTB.Click
        TestBuilder.Reset()
    End Sub

    Private Sub TBmemoryLbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBmemoryLbl.TextChanged
        ' A count of "0" is shown as "Empty". Setting Text here raises this event once more, and
        ' on that pass the text is already "Empty", so it stops there. Any other text turns the
        ' label red.
        If TBmemoryLbl.Text = "0" Then
            TBmemoryLbl.Text = "Empty"
        End If

        If TBmemoryLbl.Text <> "Empty" Then
            TBmemoryLbl.ForeColor = Color.Red
        Else
            TBmemoryLbl.ForeColor = Color.Black

        End If
    End Sub

    Private Sub BatchRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Switches the layout through the mode button's own handler, so the panel changes stay in
        ' one place.
        If MultiPanel.Enabled = False Then ' if the panel is in singlepoint switch to multipoint
            snglmultiBtn.PerformClick()
        End If

        ' GetLastRow with no state filter gives the grid's last row, which is the new row, so
        ' editing starts on a fresh point with the placeholder cleared.
        pointsList.CurrentCell = pointsList.Rows(pointsList.Rows.GetLastRow(DataGridViewElementStates.None)).Cells(0)
        pointsList.CurrentCell.Value = ""
        pointsList.BeginEdit(False)

    End Sub

    Private Sub linklbl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklbl.LinkClicked
        snglmultiBtn.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub UnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitsToolStripMenuItem.Click
        frmUserUnit.ShowDialog()
    End Sub


    ''' <summary>
    ''' Normalises the box to a plain number: "5.50" becomes "5.5", and anything non-numeric becomes
    ''' "0". The same holds for the maximum and increment boxes below; a non-numeric increment
    ''' therefore becomes "0", and Generate then reports a zero increment.
    ''' </summary>
    Private Sub minP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minP.Leave
        'make sure a number gets into the minimum pressure textbox
        If Not IsNumeric(minP.Text) Then
            minP.Text = "0"
        End If
        minP.Text = CDbl(minP.Text).ToString
    End Sub
    Private Sub maxP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxP.Leave
        If Not IsNumeric(maxP.Text) Then
            maxP.Text = "0"
        End If
        maxP.Text = CDbl(maxP.Text).ToString
    End Sub
    Private Sub incrP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incrP.Leave
        If Not IsNumeric(incrP.Text) Then
            incrP.Text = "0"
        End If
        incrP.Text = CDbl(incrP.Text).ToString
    End Sub
    Private Sub CALVETODataFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALVETODataFileToolStripMenuItem.Click
        ImportCALVETOFileDialog(True)

    End Sub

    ''' <summary>
    ''' Returns False when the dialog is cancelled or any step fails, and True once the merged
    ''' document has been saved.
    ''' </summary>
    Public Function ImportUnitsFile() As Boolean
        Dim ns As XNamespace = XNamespace.Get("")
        Dim unitElementName As XName = ns.GetName("units")
        Dim unitItemName As XName = ns.GetName("unitconversion")
        Dim openFileDialog1 As New System.Windows.Forms.OpenFileDialog

        openFileDialog1.Filter = "CALVETO data files(*.aplx)|*.aplx|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.Multiselect = False
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim readerSettings As New System.Xml.XmlReaderSettings()
                ' DTDs are ignored and no resolver is set, so the chosen file is parsed without
                ' fetching anything it refers to.
                readerSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
                readerSettings.XmlResolver = Nothing
                Dim importDoc As XDocument
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(openFileDialog1.FileName(), readerSettings)
                    importDoc = XDocument.Load(reader)
                End Using
                ' Searches the whole imported document for units elements, but only the first one,
                ' selectedUnits(0), is merged; a file with none fails at that index, which the
                ' Catch turns into the message and False.
                Dim selectedUnits = From el In importDoc.Descendants(unitElementName) Select el.Elements(unitItemName)
                Dim calvetoDoc As XDocument = XDocument.Load(calvetoFilePath)
                Dim calvetoUnits = From el In calvetoDoc.Root.Elements(unitElementName) Select el

                ' Creates an empty units section under the root when there is none, so the merge
                ' below always has a target.
                If calvetoUnits.Count = 0 Then 'if units section does not exist
                    Dim unitsElement1 As New XElement("units")
                    calvetoDoc.Root.Add(unitsElement1)
                    calvetoUnits = From el In calvetoDoc.Root.Elements(unitElementName) Select el
                End If

                Dim present As Boolean = False
                For Each singleUnit As XElement In selectedUnits(0)
                    present = False
                    ' An entry counts as present if its Unit value equals the value of any
                    ' attribute on any existing entry, not only their Unit attributes. Entries
                    ' already present are skipped, so importing the same file twice adds nothing
                    ' new. An entry with no Unit attribute throws, and the Catch reports it.
                    For Each att As XAttribute In calvetoUnits(0).Elements.Attributes
                        If att.Value = singleUnit.Attribute("Unit").Value Then
                            present = True
                            Exit For
                        End If
                    Next
                    If Not present Then
                        ' The entry still belongs to the imported document, and XContainer.Add
                        ' then adds a copy of it.
                        calvetoUnits(0).Add(singleUnit)
                    End If
                Next

                ' The merge only reaches the file on disk here; an exception before this line
                ' leaves the file unchanged.
                calvetoDoc.Save(calvetoFilePath)

            Catch ex As Exception
                MsgBox("CALVETO Pressure was unable to load units from this file.", MsgBoxStyle.Critical, "Unable to load units")
                Return False
            End Try
        Else
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' Writes a copy of the data file without its units and savedOnExit sections, returning False
    ''' when cancelled or on any failure.
    ''' </summary>
    Public Function ExportCALVETOFile() As Boolean
        Dim ns As XNamespace = XNamespace.Get("")
        Dim unitElementName As XName = ns.GetName("units")
        Dim OnExitName As XName = ns.GetName("savedOnExit")
        Dim saveFileDialog1 As New SaveFileDialog

        saveFileDialog1.Filter = "CALVETO data files(*.aplx)|*.aplx|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.AddExtension = True
        saveFileDialog1.DefaultExt = "aplx"

        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim calvetoDoc = XDocument.Load(calvetoFilePath)
                ' The copy constructor makes a deep copy, so the removals only affect what is
                ' written to the chosen file.
                Dim newstream As New XDocument(calvetoDoc)
                Try
                    ' Removing from an empty sequence does nothing, so a file without these
                    ' sections exports unchanged.
                    newstream.Root.Elements(unitElementName).Remove()
                    newstream.Root.Elements(OnExitName).Remove()
                Catch ex As ArgumentNullException

                End Try
                newstream.Save(saveFileDialog1.FileName())
            Catch ex As Exception
                MsgBox("CALVETO Pressure was unable to export this file.", MsgBoxStyle.Critical, "Unable to export the file")
                Return False
            End Try
        Else
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' The reverse of the export above: it drops the pressurebalance and savedOnExit sections and
    ''' keeps units and everything else. The units section kept here is the one ImportUnitsFile
    ''' looks for.
    ''' </summary>
    Public Function ExportUnitsFile() As Boolean
        Dim ns As XNamespace = XNamespace.Get("")
        Dim pressuresName As XName = ns.GetName("pressurebalance")
        Dim OnExitName As XName = ns.GetName("savedOnExit")
        Dim saveFileDialog1 As New SaveFileDialog

        saveFileDialog1.Filter = "CALVETO data files(*.aplx)|*.aplx|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.AddExtension = True
        saveFileDialog1.DefaultExt = "aplx"

        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim calvetoDoc = XDocument.Load(calvetoFilePath)
                Dim newstream As New XDocument(calvetoDoc)
                Try
                    newstream.Root.Elements(pressuresName).Remove()
                    newstream.Root.Elements(OnExitName).Remove()
                Catch ex As ArgumentNullException

                End Try
                newstream.Save(saveFileDialog1.FileName())
            Catch ex As Exception
                MsgBox("CALVETO Pressure was unable to export this file.", MsgBoxStyle.Critical, "Unable to export")
                Return False
            End Try
        Else
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' The return value is the result of importing the last file chosen, or False when the dialog
    ''' is cancelled.
    ''' </summary>
    Public Function ImportCALVETOFileDialog(ByVal showPrompts As Boolean) As Boolean

        Dim openFileDialog1 As New OpenFileDialog()

        ImportCALVETOFileDialog = False

        openFileDialog1.Filter = "CALVETO data files(*.calveto;*.aplx)|*.calveto;*.aplx|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Multiselect is not set here, so FileNames normally holds the one file chosen.
            For Each Filename As String In openFileDialog1.FileNames
                ImportCALVETOFileDialog = ImportCALVETOFile(Filename, showPrompts)
            Next
        End If

        ' Refreshes the piston list even when the dialog was cancelled or the import failed.
        updatePistonList()


    End Function

End Class
