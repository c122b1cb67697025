Imports System.Xml

Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TP must already exist. Every weight of the current set is marked unloaded before the stack
    ''' graphic is redrawn.
    ''' </summary>
    Private Sub ClearTestPoint()
        'Sets the test point and clears the currently active test point
        txtCode.Text = ""
        lblPressure.Text = ""
        lblCodeResult.Text = ""
        lblUnc.Text = ""
        TP.Pressure = 0
        TP.Uncertainty = 0
        If TP.WeightSet IsNot Nothing Then
            For i = 0 To UBound(TP.WeightSet.Weights)
                TP.WeightSet.Weights(i).Loaded = False
            Next
            UpdateStackGraphic()
        End If

    End Sub
    ''' <summary>
    ''' Returns False after showing the message if anything in the file fails to load or convert.
    ''' </summary>
    Public Function loadUserPistons() As Boolean
        'Loads the pistons and weight sets into the program

        Dim xNS As XNamespace = XNamespace.Get("")
        Dim xName As XName = xNS.GetName("pressurebalance")
        Dim xNameCertNo As XName = xNS.GetName("certNo")
        Dim xNameCertDate As XName = xNS.GetName("certDate")
        Dim xNameSN As XName = xNS.GetName("sn")
        Dim xNameManufacturer As XName = xNS.GetName("manufacturer")
        Dim xNameModel As XName = xNS.GetName("model")
        Dim xNameFluid As XName = xNS.GetName("fluid")
        Dim xNamePiston As XName = xNS.GetName("piston")
        Dim xNameRange As XName = xNS.GetName("range")
        Dim xNameRangetext As XName = xNS.GetName("name")
        Dim xNameDesgrav As XName = xNS.GetName("desgrav")
        Dim xNameMass As XName = xNS.GetName("mass")
        Dim xNameMassU As XName = xNS.GetName("massU")
        Dim xNameDist As XName = xNS.GetName("dist")
        Dim xNameDistU As XName = xNS.GetName("distU")
        Dim xNameA0 As XName = xNS.GetName("A0")
        Dim xNameA0U As XName = xNS.GetName("A0U")
        Dim xNameTComp As XName = xNS.GetName("tcoeff")
        Dim xNamePFactor As XName = xNS.GetName("pfactor")
        Dim xNameMtarr As XName = xNS.GetName("me")
        Dim xNameMtarrU As XName = xNS.GetName("meU")
        Dim xNameVacuum As XName = xNS.GetName("canDoVacuum")
        Dim xNameDrift As XName = xNS.GetName("drift")
        Dim xNameRef As XName = xNS.GetName("reference")
        Dim xNameAccuracy As XName = xNS.GetName("accuracy")
        Dim xNameMaxP As XName = xNS.GetName("maxP")
        Dim xNameMinP As XName = xNS.GetName("minP")
        Dim xNameSpecPerc As XName = xNS.GetName("specPerc")
        Dim xNameSpecPress As XName = xNS.GetName("specPress")
        Dim xNameWeightSet As XName = xNS.GetName("weightset")
        Dim xNameUnits As XName = xNS.GetName("units")
        Dim xNameHasAdaptor As XName = xNS.GetName("hasadaptor")
        Dim xNameWSName As XName = xNS.GetName("wsname")
        Dim xNameWSSN As XName = xNS.GetName("wsSN")
        Dim xNameWeight As XName = xNS.GetName("weight")
        Dim xNameWeightDesignation As XName = xNS.GetName("designation")
        Dim xNameWeightMass As XName = xNS.GetName("Mass")
        Dim xNameWeightMassU As XName = xNS.GetName("MassU")
        Dim xNameWeightNomP As XName = xNS.GetName("Pressure")
        Dim xNameWeightDensity As XName = xNS.GetName("Density")
        Dim xNameWeightID As XName = xNS.GetName("ID")

        'load the file to a linq document variable
        DWTlist = New Collection

        Try
            Dim doc As XDocument = XDocument.Load(calvetoFilePath)  ' load the XMLdoc using linq

            'get the list of pistons
            Dim pistonList = From t In doc.Descendants(xName)

            If pistonList.Count > 0 Then
                'enable the environmental and pressure controls
                cboModelRange.Enabled = True
                cboWeightSet.Enabled = True

                'stage 1 get all the nodes for certs
                For Each Coll In pistonList
                    Dim tempDWT As New DWT
                    tempDWT.CertNo = Coll.Elements(xNameCertNo).Value
                    Try
                        tempDWT.CertDate = CDate(Coll.Elements(xNameCertDate).Value)
                    Catch
                        ' Day and month are both 01, so this fallback date reads the same under
                        ' day-first and month-first cultures.
                        tempDWT.CertDate = CDate("01/01/1900")
                    End Try

                    tempDWT.SerialNumber = Coll.Elements(xNameSN).Value
                    tempDWT.Manufacturer = Coll.Elements(xNameManufacturer).Value
                    tempDWT.Model = Coll.Elements(xNameModel).Value
                    tempDWT.Fluid = Coll.Elements(xNameFluid).Value

                    'get list of pistons that have range value 
                    Dim pistonRangeList = From t In Coll.Elements(xNamePiston).Elements(xNameRange)

                    For Each pistonRangeColl In pistonRangeList
                        Dim tempPiston As New Piston
                        ' A missing name attribute gives Nothing here, and reading Value on it
                        ' throws, ending the load.
                        tempPiston.ModelRange = pistonRangeColl.Attribute(xNameRangetext).Value
                        tempPiston.SerialNumber = pistonRangeColl.Elements(xNameSN).Value
                        ' CDbl uses the current culture, so numbers in the file must use that
                        ' culture's decimal separator, matching how they are written on close.
                        tempPiston.desgrav = CDbl(pistonRangeColl.Elements(xNameDesgrav).Value)
                        ' A desgrav of 0 means standard gravity. Storing standardGrav itself lets
                        ' the equality test in pistonChanged hide the design gravity label.
                        If tempPiston.desgrav = 0 Then tempPiston.desgrav = standardGrav
                        tempPiston.Mass = CDbl(pistonRangeColl.Elements(xNameMass).Value)
                        tempPiston.MassUnc = CDbl(pistonRangeColl.Elements(xNameMassU).Value)
                        tempPiston.Dist = CDbl(pistonRangeColl.Elements(xNameDist).Value)
                        tempPiston.DistUnc = CDbl(pistonRangeColl.Elements(xNameDistU).Value)
                        tempPiston.Area = CDbl(pistonRangeColl.Elements(xNameA0).Value)
                        tempPiston.AreaUnc = CDbl(pistonRangeColl.Elements(xNameA0U).Value)
                        tempPiston.TempC = CDbl(pistonRangeColl.Elements(xNameTComp).Value)
                        tempPiston.NomPFactor = CDbl(pistonRangeColl.Elements(xNamePFactor).Value)
                        tempPiston.Mtarr = CDbl(pistonRangeColl.Elements(xNameMtarr).Value)
                        tempPiston.MtarrUnc = CDbl(pistonRangeColl.Elements(xNameMtarrU).Value)

                        tempPiston.Parent = tempDWT

                        ' A missing or unreadable canDoVacuum value leaves vacuum off instead of
                        ' failing the load.
                        Try
                            tempPiston.CanDoVacuum = CBool(pistonRangeColl.Elements(xNameVacuum).Value)
                        Catch
                            tempPiston.CanDoVacuum = False  'sets the piston to not have a vacuum option
                        End Try

                        ' A missing drift element gives Nothing here.
                        If pistonRangeColl.Elements(xNameDrift).Value Is Nothing Then
                            tempPiston.DriftAllowance = 0.002 'this value should be correctly set in all cases, however if this is not done the drift allowance should still work out ok
                        Else
                            tempPiston.DriftAllowance = pistonRangeColl.Elements(xNameDrift).Value
                        End If


                        tempPiston.ReferenceLevel = pistonRangeColl.Elements(xNameRef).Value
                        ' PistonsGood is checked once for each range, against the piston element
                        ' that holds the range. On failure the range is left out and the message
                        ' shows once per range under that piston.
                        If PistonsGood(pistonRangeColl.Parent) Then
                            ' The ModelRange is the Collection key, so a second range with the
                            ' same name in one tester throws, and the outer Catch abandons the
                            ' whole load.
                            tempDWT.Pistons.Add(tempPiston, tempPiston.ModelRange)
                        Else
                            MsgBox("The program has detected a file corruption problem.  Please contact your supplier to have the problem corrected.")
                        End If
                        'subcollection pressure ranges
                        Dim pistonAccuracyList = From t In pistonRangeColl.Descendants(xNameAccuracy)
                                                 Select max = t.Elements(xNameMaxP).Value, min = t.Elements(xNameMinP).Value, specPercent = t.Elements(xNameSpecPerc).Value, specAbs = t.Elements(xNameSpecPress).Value

                        Dim tempRanges As New UncEnvSpec

                        For Each subPressColl In pistonAccuracyList
                            tempRanges.Add(CDbl(subPressColl.max), CDbl(subPressColl.min), CDbl(subPressColl.specPercent), CDbl(subPressColl.specAbs))
                        Next

                        tempPiston.UncEnv = tempRanges

                    Next

                    'sub collection Weight Masses
                    Dim WeightSetList = From t In Coll.Elements(xNameWeightSet)

                    For Each wColl In WeightSetList
                        Dim tempWeightSet As New WeightSet
                        ' Unlike the piston, a design gravity of 0 here is kept as 0 and not
                        ' replaced by standardGrav.
                        tempWeightSet.designG = CDbl(wColl.Elements(xNameDesgrav).Value)
                        tempWeightSet.units = wColl.Elements(xNameUnits).Value
                        ' This has no Try around it, so a bad hasadaptor value ends the whole
                        ' load, unlike canDoVacuum.
                        tempWeightSet.hasAdaptor = CBool(wColl.Elements(xNameHasAdaptor).Value)
                        tempWeightSet.minP = CDbl(wColl.Elements(xNameMinP).Value)
                        tempWeightSet.maxP = CDbl(wColl.Elements(xNameMaxP).Value)
                        tempWeightSet.SetName = wColl.Elements(xNameWSName).Value
                        tempWeightSet.SerialNumber = wColl.Elements(xNameWSSN).Value
                        Dim weightCollection = From t In wColl.Elements(xNameWeight)

                        ' With no weight elements this becomes ReDim (-1), an empty array, which
                        ' ClearTestPoint's UBound loop then skips.
                        ReDim tempWeightSet.Weights(weightCollection.Count - 1)
                        Dim Count As Integer = 0
                        Dim loop1 As Integer = 0

                        For Each wtColl In weightCollection
                            tempWeightSet.Weights(Count) = New Weight
                            ' A missing designation attribute throws here and ends the whole load.
                            tempWeightSet.Weights(Count).strID = wtColl.Attribute(xNameWeightDesignation).Value
                            tempWeightSet.Weights(Count).Mass = CDbl(wtColl.Elements(xNameWeightMass).Value)
                            tempWeightSet.Weights(Count).MassUnc = CDbl(wtColl.Elements(xNameWeightMassU).Value)
                            tempWeightSet.Weights(Count).NomP = CDbl(wtColl.Elements(xNameWeightNomP).Value)
                            ' CInt rounds to a whole number, with halves going to the even value,
                            ' so 7850.5 becomes 7850.
                            tempWeightSet.Weights(Count).Density = CInt(wtColl.Elements(xNameWeightDensity).Value)
                            tempWeightSet.Weights(Count).ID = wtColl.Elements(xNameWeightID).Value
                            Count = Count + 1
                        Next

                        ' SetName is the key, so two weight sets with the same name in one tester
                        ' throw and end the load through the outer Catch.
                        tempDWT.WeightSets.Add(tempWeightSet, tempWeightSet.SetName)

                    Next
                    ' A tester with no accepted pistons is dropped along with its weight sets.
                    If tempDWT.Pistons.Count > 0 Then
                        DWTlist.Add(tempDWT)
                    End If

                Next
            Else
                'disable the environmental and pressure controls
                cboModelRange.Enabled = False
                cboWeightSet.Enabled = False
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message & " in piston list. Please contact Contoso Calibration Services for assistance. Error Code: PistonDataLoad")
            Return False
        End Try


    End Function
    Private Sub pistonChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModelRange.SelectedIndexChanged
        'handles the updating of the weight set list when the combo is changed
        loadingCompleted = False
        Dim selectedDWT As DWT
        Dim selectedPiston As Piston

        Dim selectedwt As Integer = 0

        'record the weight set selection, so if moving from one piston to another, it can be set to the previous selection (if exists) or to the first one in the list (default)
        selectedwt = cboWeightSet.SelectedIndex

        If selectedwt < 0 Then
            selectedwt = 0
        End If

        'get the piston selection to allow the updating of the weightset list
        cboWeightSet.Items.Clear()

        'get the currently selected DWT
        selectedDWT = getSelectedDWT()

        selectedPiston = getSelectedPiston()  'get the selected piston

        'add the weight sets
        If selectedDWT IsNot Nothing Then
            For Each wset As WeightSet In selectedDWT.WeightSets
                cboWeightSet.Items.Add(wset)

            Next
        End If

        If selectedPiston IsNot Nothing Then
            'show the design gravity if not standard gravity
            If selectedPiston.desgrav = standardGrav Then
                dgTesterTxt.Visible = False
            Else
                dgTesterTxt.Text = "Design Gravity: " & selectedPiston.desgrav & " m/s²"
                dgTesterTxt.Visible = True
            End If

            TestSN.Text = selectedDWT.SerialNumber  'display the serial number     
            CertNo.Text = selectedDWT.CertNo       'display the certficte number
            CertDate.Text = selectedDWT.CertDate.ToShortDateString 'display the certificate date

            'select the fluid type to it's pressure balance setting
            For Each f As Object In cboFluid.Items
                If LCase(f.ToString) = LCase(selectedDWT.Fluid) Then
                    cboFluid.SelectedItem = f
                    Exit For
                Else
                    cboFluid.SelectedIndex = 0

                End If
            Next
        End If
        ' TP.Piston is set before the weight set index below, because changing that index runs
        ' updateWeightsList, which reads TP.Piston.NomPFactor.
        TP.Piston = selectedPiston
        'select the last one selected previous as the selected weight set
        If cboWeightSet.Items.Count > 0 Then
            Try
                ' An index beyond the new tester's weight sets throws, and the first set is used
                ' instead.
                cboWeightSet.SelectedIndex = selectedwt
            Catch ex As Exception
                cboWeightSet.SelectedIndex = 0  'if cuurent set is less than
            End Try
        End If

        'clear the testpoint object - creates a new set of weights needed when points are selected
        ClearTestPoint()

        loadingCompleted = True

    End Sub
    Private Sub updateWeightsList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWeightSet.SelectedIndexChanged
        'loads a list of weights in place of current as the current is changed.
        Dim currentDWT As DWT
        Dim currentPiston As Piston
        Dim currentWeightSet As WeightSet
        'get the currently selected DWT
        currentDWT = getSelectedDWT()

        currentPiston = getSelectedPiston()  'get the selected piston

        currentWeightSet = getSelectedWeightSet()  'get the selected weightset
        If currentWeightSet IsNot Nothing Then

            'show the design gravity if not standard gravity
            If currentWeightSet.designG = standardGrav Then
                dgWSTxt.Visible = False
            Else
                dgWSTxt.Text = "Design Gravity: " & currentWeightSet.designG & " m/s²"
                dgWSTxt.Visible = True
            End If

            ' The displayed range is the weight set's limits scaled by the piston factor. For
            ' example, minP 10 and maxP 700 with NomPFactor 2 show "20 to 1400".
            PressRange.Text = currentWeightSet.minP * currentPiston.NomPFactor & " to " & currentWeightSet.maxP * currentPiston.NomPFactor & " " & currentWeightSet.units   'display the applicable pressure range
        End If

        TP.WeightSet = currentWeightSet
        ' With no weight set chosen there is no stack to show.
        If currentWeightSet Is Nothing Then Exit Sub

        ShowStackGraphic()

        'select the units to their pressure balance setting
        If currentWeightSet.units = "in water" Then
            cboUnits.SelectedItem = "in water 4°C"
        ElseIf currentWeightSet.units = "mm water" Then
            cboUnits.SelectedItem = "mm water 4°C"
        Else
            cboUnits.SelectedItem = currentWeightSet.units
        End If

        ' The off-nominal tolerance comes from the last weight in the array, so it depends on the
        ' order of weights in the file. For example, NomP 0.5 × NomPFactor 2 × getUnitConversion
        ' 100000 / UnitFactor 100000 gives 1. A set with no weights leaves it as it is.
        If TP.WeightSet.Weights.Count > 0 Then txtOffNominalTolerance.Text = TP.WeightSet.Weights(TP.WeightSet.Weights.Count - 1).NomP * TP.Piston.NomPFactor * getUnitConversion(TP.WeightSet.units) / TP.UnitFactor


    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("www.contosocalibration.example/useful_info.html")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AboutBox1.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmGravity.ShowDialog()
    End Sub

    Private Sub tmpHlpBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmpHlpBtn.Click
        Help.ShowHelp(Me, Application.StartupPath + "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "100")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Help.ShowHelp(Me, Application.StartupPath + "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "70")

    End Sub

    Private Sub txtTolerance_MouseHover_1(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(txtTolerance, "Tolerance can be fixed like 5 units or relative like 0.1%.")

    End Sub

    Private Sub txtStep_MouseHover_1(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(txtStep, "Set the step size if using the incrementing arrows")
    End Sub

    Private Sub txtTrimMass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty box means no trim mass.
        If txtTrimMass.Text = "" Then
            TP.TrimMass = 0
        Else
            TP.TrimMass = CSng(txtTrimMass.Text)
        End If
    End Sub

    Public Sub updatePistonList()
        'loads a list of digital weight testers.
        Dim pistonIndex As Integer = 0
        If cboModelRange.SelectedItem IsNot Nothing Then
            ' Only the index is kept, so after a reload or a change to hideObs the same position
            ' is selected, which may be a different piston.
            pistonIndex = cboModelRange.SelectedIndex  'record the piston selection, so if new weigh sets added or removed, it can be set to the previous selection or the first one in the list
            If pistonIndex < 0 Then pistonIndex = 0
        End If
        ' If loading fails, DWTlist keeps the testers read before the error, and the list is built
        ' from those.
        loadUserPistons()
        cboModelRange.Items.Clear()

        If Not DWTlist Is Nothing Then
            'loads a list of pistons into the combo
            For Each DWTlist_item As DWT In DWTlist
                For Each pistonItem As Piston In DWTlist_item.Pistons
                    If hideObs.Checked = True Then 'exclude setsets that are"OBSOLETE"
                        ' InStr returns 0 when OBSOLETE does not appear in the certificate number.
                        If InStr(DWTlist_item.CertNo, "OBSOLETE") = 0 Then 'exclude setsets that is not "OBSOLETE"
                            cboModelRange.Items.Add(pistonItem)
                        End If
                    Else
                        cboModelRange.Items.Add(pistonItem)
                    End If
                Next
            Next
        End If
        If cboModelRange.Items.Count > 0 Then
            Try
                ' Items were just cleared, so this assignment always raises pistonChanged. An
                ' index past the end of the shorter list throws and falls back to the first item.
                cboModelRange.SelectedIndex = pistonIndex
            Catch ex As Exception
                cboModelRange.SelectedIndex = 0
            End Try
            'enable the UI controls because at least one set exists
            pnlPressure.Enabled = True
            pnlResult.Enabled = True
            pnlEnvironment.Enabled = True
            tbPanel.Enabled = True

        ElseIf cboModelRange.Items.Count = 0 Or cboWeightSet.Items.Count = 0 Then
            'disable the UI controls because no list exists
            pnlPressure.Enabled = False
            pnlResult.Enabled = False
            pnlEnvironment.Enabled = False
            tbPanel.Enabled = False
        End If
    End Sub

    Private Sub PressureForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim xmlDoc As New XmlDocument
        Dim lCheckFlag As Boolean
        Try
            ' With no resolver, external DTDs and entities referenced by the file are not fetched
            ' while it loads.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(calvetoFilePath) 'loads the commmon file

            'removes all the node and sub nodes for a clean save
            Dim xmlSaveFile As System.Xml.XmlNodeList = xmlDoc.SelectNodes("descendant::savedOnExit") 'get elements from xml node
            If xmlSaveFile.Count > 0 Then
                ' The old savedOnExit must be a direct child of the document's last child.
                ' Otherwise RemoveChild throws and the Catch skips the whole save. Only the first
                ' one is removed, and one new one is added below.
                xmlDoc.LastChild.RemoveChild(xmlSaveFile.Item(0))
            End If

            'find out if the user wants to save enviromental variable if thay have changed
            Dim shouldSave As MsgBoxResult
            lCheckFlag = False

            ' These are exact comparisons against the values recorded at start, so any change at
            ' all raises the prompt.
            If startGrav <> TP.Gravity Or
                startHead <> TP.Head Or
                startTemp <> TP.Temperature Or
                startGravU <> TP.GravityUnc Or
                startHeadU <> TP.HeadUnc Or
                startTempU <> TP.TempUnc Then
                shouldSave = MsgBox("The environmental conditions have changed. Do you want to save the new settings before exiting?", MsgBoxStyle.YesNo, "Environmental Conditions Changed") 'asks the user if there they want to save the conditions
                If shouldSave = MsgBoxResult.Yes Then
                    lCheckFlag = True
                Else
                    lCheckFlag = False
                End If
            End If

            'creates nodes
            Dim xmlLastText As System.Xml.XmlElement = xmlDoc.CreateElement("savedOnExit") 'xml element for the file
            Dim xmlGravElement As System.Xml.XmlElement = xmlDoc.CreateElement("gravity") 'xml element for stating gravity
            Dim xmlGravUElement As System.Xml.XmlElement = xmlDoc.CreateElement("gravityU") 'xml element for starting gravity uncertainty
            Dim xmlTempElement As System.Xml.XmlElement = xmlDoc.CreateElement("temperature") 'xml element for starting Temperature
            Dim xmlTempUElement As System.Xml.XmlElement = xmlDoc.CreateElement("temperatureU") 'xml element for starting temperature uncertainty
            Dim xmlHeadElement As System.Xml.XmlElement = xmlDoc.CreateElement("head") 'xml element to save starting head
            Dim xmlHeadUElement As System.Xml.XmlElement = xmlDoc.CreateElement("headU") 'xml element to save starting head uncertainty
            Dim xmlHideObsElement As System.Xml.XmlElement = xmlDoc.CreateElement("hideObs") 'save hide obsolete settings

            If lCheckFlag Then 'create the save elements

                ' Doubles are written as text in the current culture, matching how CDbl reads them
                ' back.
                xmlGravElement.InnerText = TP.Gravity
                xmlGravUElement.InnerText = TP.GravityUnc
                xmlTempElement.InnerText = TP.Temperature
                xmlTempUElement.InnerText = TP.TempUnc
                xmlHeadElement.InnerText = TP.Head
                xmlHeadUElement.InnerText = TP.HeadUnc

            Else 'restore the original variables

                xmlGravElement.InnerText = startGrav
                xmlGravUElement.InnerText = startGravU
                xmlTempElement.InnerText = startTemp
                xmlTempUElement.InnerText = startTempU
                xmlHeadElement.InnerText = startHead
                xmlHeadUElement.InnerText = startHeadU
            End If
            xmlHideObsElement.InnerText = hideObs.Checked

            Dim xmlPistonElement As System.Xml.XmlElement = xmlDoc.CreateElement("piston") 'save the last selected piston
            ' The index is saved, not the piston, and it refers to the list as filtered by
            ' hideObs, which is saved too. With nothing selected the element is left empty.
            If cboModelRange.SelectedItem IsNot Nothing Then xmlPistonElement.InnerText = cboModelRange.SelectedIndex

            Dim xmlWeightsetElement As System.Xml.XmlElement = xmlDoc.CreateElement("weightset") 'put the current weightset in
            If cboWeightSet.SelectedItem IsNot Nothing Then xmlWeightsetElement.InnerText = cboWeightSet.SelectedIndex

            ' Always written empty.
            Dim xmlAutoSaveElement As System.Xml.XmlElement = xmlDoc.CreateElement("autoSave")
            Dim xmlRapidLoadElement As System.Xml.XmlElement = xmlDoc.CreateElement("rapidLoad")

            'create the save text
            With xmlLastText
                .AppendChild(xmlGravElement)
                .AppendChild(xmlGravUElement)
                .AppendChild(xmlHeadElement)
                .AppendChild(xmlHeadUElement)
                .AppendChild(xmlTempElement)
                .AppendChild(xmlTempUElement)
                .AppendChild(xmlPistonElement)
                .AppendChild(xmlWeightsetElement)
                .AppendChild(xmlAutoSaveElement)
                .AppendChild(xmlRapidLoadElement)
                .AppendChild(xmlHideObsElement)
            End With

            xmlDoc.DocumentElement.AppendChild(xmlLastText) 'save the settings
            ' This overwrites the same file the testers are read from. Errors are only reported,
            ' and closing goes on.
            xmlDoc.Save(calvetoFilePath)
        Catch ex As Exception
            MsgBox("Error on close: " & ex.Message)
        End Try
    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub GravityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GravityToolStripMenuItem.Click
        ' The menu item and the button share one handler.
        btnGravity_Click(GravityToolStripMenuItem, e)
    End Sub


End Class
