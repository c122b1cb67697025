Imports System.Xml.Linq
Imports System.Math
Imports System.IO
Imports MivoLin.Module1

Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form draws off-screen before painting, which cuts flicker, and this handler sets up
    ''' everything the other handlers rely on: the data file, the table columns, the unit list, the
    ''' pistons and the environment values in TP.
    ''' </summary>
    Private Sub PressureForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DoubleBuffered = True
        Text = "CALVETO Pressure 2"
        lblDegC.Text = Chr(176) & "C"

        'Load the standard XML file
        standardData = XDocument.Parse(My.Resources.standard.ToString)

        'Load CALVETO file
        Dim myData As XDocument
        ' A missing data file is created before it is read, so the loads below have a file to
        ' open.
        If Not checkIfXMLexists(calvetoFilePath) Then
            createCALVETOFile(aplfileDir, "\APLdata.aplx")
        End If

        'The registration form counts the trial days and records the user's choice in the data file
        Dim regCompleted = Function() XDocument.Load(calvetoFilePath).Descendants("regcompleted").Value
        ' The lambda reloads the file on each call, so the second call sees whatever the
        ' registration dialog wrote. Only "true" or "trial" lets loading continue; any other value
        ' disposes the form and stops.
        If regCompleted() <> "true" Then
            prodRegistration.ShowDialog()
            Dim choice As String = regCompleted()
            If choice <> "true" And choice <> "trial" Then
                Me.Dispose()
                Exit Sub
            End If
        End If

        ' The data is read after the registration step, so it reflects the file as it stands at
        ' that point; the inbox import below does not change this in-memory copy.
        myData = XDocument.Load(calvetoFilePath)

        ' A file with no pressurebalance entries opens the first-use dialog, and cancelling it
        ' closes the application.
        If myData.Descendants("pressurebalance").Count = 0 Then
            Dim r As DialogResult = firstUseFrm.ShowDialog()
            If r = Windows.Forms.DialogResult.Cancel Then
                Me.Dispose()
                Exit Sub
            End If

        End If

        'Look for any new CALVETO files and import those
        Try
            ' Each *.calveto file in the Inbox folder is moved to Processed or Failed, depending
            ' on the import result. Any exception, such as a missing folder, is swallowed so
            ' loading still continues.
            For Each calvetoFile As String In Directory.GetFiles(aplfileDir & "\Inbox\", "*.calveto")
                ' A file of the same name from an earlier import is replaced.
                If ImportCALVETOFile(calvetoFile, False) Then
                    My.Computer.FileSystem.MoveFile(calvetoFile, aplfileDir & "\Processed\" & Path.GetFileName(calvetoFile), True)
                Else
                    My.Computer.FileSystem.MoveFile(calvetoFile, aplfileDir & "\Failed\" & Path.GetFileName(calvetoFile), True)
                End If

            Next

        Catch ex As Exception

        End Try

        ' The query is deferred and runs again at each use of lastData below. It projects each
        ' savedOnExit element's child values as strings.
        Dim lastData = From item In myData.Descendants(XName.Get("savedOnExit", ""))
               Select _
                   grav = item.Element(XName.Get("gravity", "")).Value,
                   ambTemp = item.Element(XName.Get("temperature", "")).Value,
                   pist = item.Element(XName.Get("piston", "")).Value,
                   gravU = item.Element(XName.Get("gravityU", "")).Value,
                   ambTempU = item.Element(XName.Get("temperatureU", "")).Value,
                   headU = item.Element(XName.Get("headU", "")).Value,
                   ws = item.Element(XName.Get("weightset", "")).Value,
                   rapidLoad = item.Element(XName.Get("rapidLoad", "")).Value,
                   head = item.Element(XName.Get("head", "")).Value,
                   autoSave = item.Element(XName.Get("autoSave", "")).Value,
hideObsolete = item.Element(XName.Get("hideObs", "")).Value

        'Add columns to testPoint database
        With testPoints.Columns
            ' Columns added without a type hold strings. The Ctrl+C handler fills a row by these
            ' exact names, so renaming a column here breaks that copy.
            .Add("Target Pressure", Type.GetType("System.String"))
            .Add("Calculated Pressure", Type.GetType("System.Decimal"))
            .Add("Uncertainty")
            .Add("Units")
            .Add("Weights Loaded", Type.GetType("System.String"))
            .Add("Trim Mass (g)")
            .Add("Gravity (m/s²)", Type.GetType("System.Decimal"))
            .Add("Gravity Uncert (m/s²)", Type.GetType("System.Decimal"))
            .Add("Temperature (ºC)", Type.GetType("System.Decimal"))
            .Add("Temperature Uncert (ºC)", Type.GetType("System.Decimal"))
            .Add("Head (mm)", Type.GetType("System.Decimal"))
            .Add("Head Uncert (mm)", Type.GetType("System.Decimal"))
            .Add("Piston")
            .Add("Weight Set")
            .Add("Certificate")
            .Add("Conversion Factor")
            .Add("Test Medium")
            .Add("Instr. Type")
            .Add("Resolution", Type.GetType("System.Decimal"))
            .Add("Repeatability", Type.GetType("System.Decimal"))
            .Add("On/Off Nominal")

        End With

        'Load conversions
        Units = getAllUnitConversions()

        ' With no conversions loaded, the unit list stays empty and nothing is selected.
        If Units.Count > 0 Then

            For Each row In Units

                cboUnits.Items.Add(row.Key)

                ' Only the first seven units are listed, followed by a "More...." entry. For
                ' example, ten units give seven names plus "More....", and choosing that entry
                ' lists all ten.
                If cboUnits.Items.Count = 7 Then
                    cboUnits.Items.Add("More....")
                    Exit For
                End If
            Next
            ' Selecting index 0 raises cboUnits_SelectedIndexChanged, which sets lblUnits and
            ' TP.UnitFactor for the first unit.
            cboUnits.SelectedIndex = 0
        End If

        'Load pistons
        updatePistonList()

        If lastData.Count > 0 Then

            Try
                ' Any failed conversion or out-of-range index jumps to the Catch, which resets the
                ' environment values to defaults. Selections already made before the failure and
                ' hideObs keep their values.
                cboModelRange.SelectedIndex = CInt(lastData(0).pist)
                cboWeightSet.SelectedIndex = CInt(lastData(0).ws)

                If lastData(0).ambTemp <> "" Then TP.Temperature = CSng(lastData(0).ambTemp)
                If lastData(0).ambTempU <> "" Then TP.TempUnc = CSng(lastData(0).ambTempU)
                If lastData(0).grav <> "" Then TP.Gravity = CDbl(lastData(0).grav)
                If lastData(0).gravU <> "" Then TP.GravityUnc = CDbl(lastData(0).gravU)
                If lastData(0).head <> "" Then TP.Head = CSng(lastData(0).head)
                If lastData(0).headU <> "" Then TP.HeadUnc = CSng(lastData(0).headU)
                If lastData(0).hideObsolete <> "" Then hideObs.Checked = CBool(lastData(0).hideObsolete)

            Catch
                TP.Temperature = 20!
                TP.TempUnc = 1
                TP.Gravity = standardGrav
                TP.GravityUnc = 0.001
                TP.HeadUnc = 10
                TP.Head = 0
            End Try

        Else
            TP.Temperature = 20!
            TP.TempUnc = 1
            TP.Gravity = standardGrav
            TP.GravityUnc = 0.001
            TP.HeadUnc = 10
            TP.Head = 0

        End If

        ' The start values keep a copy of the environment as loaded, before the user edits
        ' anything.
        startGrav = TP.Gravity
        startGravU = TP.GravityUnc
        startHead = TP.Head
        startHeadU = TP.HeadUnc
        startTemp = TP.Temperature
        startTempU = TP.TempUnc

        'Network update 

        Try
            Dim install As Boolean = False
            Dim localFile As String = aplfileDir & "\calveto_messages.dat"
            ' Or-ing adds TLS 1.2 and keeps any protocols that were already enabled.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.ServicePointManager.SecurityProtocol Or System.Net.SecurityProtocolType.Tls12
            ' The download runs with no progress UI, a 4000 ms timeout and overwrite on. A failure
            ' jumps to the Catch at the end, which skips the whole update check.
            My.Computer.Network.DownloadFile("https://updates.example/calveto_messages.dat", localFile, "anonymous", "", False, 4000, True)

            If checkIfXMLexists(localFile) Then
                Dim networkData As XDocument
                networkData = XDocument.Load(localFile)
                ' Only version entries with a non-empty number that compares, as text, at or below
                ' applicationName are kept.
                Dim localData = From element In networkData.Descendants(XName.Get("version", ""))
                                Where element.Element(XName.Get("number", "")).Value <> "" And element.Element(XName.Get("number", "")).Value <= applicationName

                ' Only the first qualifying entry in document order is acted on. When no entry
                ' qualifies, no message is shown.
                If Not localData(0) Is Nothing Then

                    ' InStr returns a position, and any non-zero position counts as True. The text
                    ' shown is the part after the last colon, so "message:Hello" shows "Hello".
                    If InStr(LCase(localData(0).Value), "message") Then
                        Dim parts() As String
                        parts = Split(localData(0).Value, ":", -1, CompareMethod.Text)
                        MsgBox(parts.Last)
                    End If

                    ' On Yes, the installer is downloaded and checked. Any failure shows the error
                    ' message and leaves install False.
                    If InStr(LCase(localData(0).Value), "upgrade") Then
                        Dim parts() As String
                        parts = Split(localData(0).Value, ":", -1, CompareMethod.Text)

                        Dim yn As MsgBoxResult = MsgBox(parts.Last & vbCrLf & "Do you want to download and install the update now?", MsgBoxStyle.YesNo)

                        If yn = MsgBoxResult.Yes Then
                            Try
                                'download application and install
                                My.Computer.Network.DownloadFile("https://updates.example/MivoLin2Installer.exe", aplfileDir & "\CALVETO2download.exe", "anonymous", "", False, 20000, True)
                                ' The installer is started only when Windows finds it signed by a trusted publisher and unaltered.
                                If Not IsTrustedFile(aplfileDir & "\CALVETO2download.exe") Then Throw New Security.SecurityException("The update is not signed.")
                                install = True

                            Catch
                                MsgBox("An error occured and the update could not be installed. Please visit www.updates.example and download the latest version manually.")
                            End Try
                        End If
                    End If


                    ' A "kill" entry shows its text and then ends the whole process at once.
                    If InStr(LCase(localData(0).Value), "kill") Then
                        Dim parts() As String
                        parts = Split(localData(0).Value, ":", -1, CompareMethod.Text)
                        MsgBox(parts.Last)
                        End
                    End If

                End If
            End If

            ' The installer is started before the form closes, so it runs after this application
            ' exits.
            If install Then
                Process.Start(aplfileDir & "\CALVETO2download.exe")
                Me.Close()

            End If

        Catch ex As Exception

        End Try

        ' The piston list is rebuilt again after the update check, before the values are shown.
        updatePistonList()

        'Display initial variables and dropdown lists
        TesterInfoPnl.ForeColor = Color.Black
        txtTarget.ForeColor = Color.Black
        txtTolerance.Text = "0.5"
        ' CheckInputs reads the gravity back from this text with Val, which parses only the
        ' leading number, so the text must start with the gravity value.
        btnGravity.Text = (NumStr(TP.Gravity, 7) & " " & Chr(177) & " " & NumStr(TP.GravityUnc, 2) & " m/s" & Chr(178))

        ' A zero temperature is shown as "20.0" rather than 0.
        If TP.Temperature <> 0 Then
            txtTemperature.Text = TP.Temperature.ToString
        Else
            txtTemperature.Text = "20.0"
        End If

        txtTemperatureUnc.Text = TP.TempUnc.ToString
        ' The "###0" format rounds the head to whole millimetres, so 12.6 is shown as "13".
        txtHead.Text = Format(TP.Head, "###0")
        txtHeadUnc.Text = Format(TP.HeadUnc, "###0")

        TargetContrlPnl.SelectedTab = TargPressPnl
        cboGaugeIndicator.SelectedIndex = 0
        ' Index 0 shows the off-nominal tolerance box through
        ' cboOnOffNominal_SelectedIndexChanged. ReCalcForm ignores this change because
        ' loadingCompleted is still False.
        cboOnOffNominal.SelectedIndex = 0

        radPercent.TabStop = False
        radPressureUnits.TabStop = False

        'Address font problem with correct symbol for +/-
        Label44.Text = Chr(177)
        Label21.Text = Chr(177)
        Label45.Text = Chr(177)

        'Permit form events to do checking and callback
        loadingCompleted = True

        'Check we have valid data for calculation and refresh screen
        CheckInputs()

    End Sub

    'Function to return selected DWT
    Friend Function getSelectedDWT() As MivoLin.Module1.DWT
        ' Nothing is returned until the tester list exists. Otherwise the result is the tester
        ' that owns the selected piston.
        If DWTlist Is Nothing Then Return Nothing
        If DirectCast(cboModelRange.SelectedItem, Piston).Parent Is Nothing Then Return Nothing
        Return DirectCast(cboModelRange.SelectedItem, Piston).Parent
    End Function

    'Function to return selected Piston
    Friend Function getSelectedPiston() As MivoLin.Module1.Piston
        If DWTlist Is Nothing Then Return Nothing
        Return DirectCast(cboModelRange.SelectedItem, Piston)

    End Function

    'Function to return selected weight set
    Friend Function getSelectedWeightSet() As MivoLin.Module1.WeightSet
        If DWTlist Is Nothing Then Return Nothing
        Return DirectCast(cboWeightSet.SelectedItem, WeightSet)

    End Function

    ''' <summary>
    ''' Clearing or re-selecting the list from inside this handler raises it again.
    ''' </summary>
    Private Sub cboUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnits.SelectedIndexChanged
        ' Items.Clear leaves no selected item and raises this event again, and this guard ends
        ' that nested call.
        If cboUnits.SelectedItem Is Nothing Then Exit Sub
        Dim selectedUnit As String = cboUnits.SelectedItem.ToString
        Select Case selectedUnit
            Case "More...."
                If Units.Count > 0 Then
                    cboUnits.Items.Clear()
                    For Each row In Units
                        cboUnits.Items.Add(row.Key)
                    Next

                    cboUnits.Items.Add("User Defined")
                    ' Selecting index 0 re-enters this handler with the first unit, which runs
                    ' Case Else and sets the unit factor.
                    cboUnits.SelectedIndex = 0
                    cboUnits.DroppedDown = True
                End If

            Case "User Defined"
                'Form to open and enter a user defined pressure value
                frmUserUnit.ShowDialog()

            Case Else

                ' Each value in Units is the number of kPa in one unit, so kPa itself needs no
                ' conversion line.
                If cboUnits.SelectedItem.ToString <> "kPa" Then
                    lblConversion.Text = ("1 " & cboUnits.SelectedItem.ToString & " = " & Units(cboUnits.SelectedItem.ToString).ToString & " kPa")
                Else
                    lblConversion.Text = ""
                End If


                lblUnits.Text = (cboUnits.SelectedItem.ToString)
                radPressureUnits.Text = lblUnits.Text
                TP.UnitFactor = Units(cboUnits.SelectedItem.ToString)

        End Select

        ' A change of unit clears both targets and the current test point, so no point is kept
        ' from the old unit.
        txtTarget.Text = ""
        txtTargetGauge.Text = ""
        ClearTestPoint()

    End Sub

    Private Sub EnterEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHead.KeyPress, txtTemperature.KeyPress, txtHeadUnc.KeyPress, txtTemperatureUnc.KeyPress, txtTolerance.KeyPress, txtTarget.KeyPress, txtCode.KeyPress, txtTrimMass.KeyPress, txtRepeatability.KeyPress, txtResolution.KeyPress, txtTargetGauge.KeyPress, txtOffNominalTolerance.KeyPress

        ' Enter is marked handled so the box does not process it. The form is then recalculated
        ' and the text selected for retyping.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Dim TB As TextBox = DirectCast(sender, TextBox)
            Call ReCalcForm(sender, e)
            TB.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Many input events share this handler. The loadingCompleted flag blocks it until
    ''' PressureForm_Load has finished.
    ''' </summary>
    Public Sub ReCalcForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHead.Validated, txtTemperature.Validated, txtHeadUnc.Validated, txtTemperatureUnc.Validated, cboFluid.SelectedIndexChanged, txtTolerance.Leave, chkTrimMasses2.CheckStateChanged, txtTarget.Validated, txtCode.Leave, txtTrimMass.Leave, txtRepeatability.Leave, txtResolution.Leave, chkTrimMasses1.CheckStateChanged, txtTargetGauge.Leave, radPercent.CheckedChanged, cboGaugeIndicator.SelectedIndexChanged, txtOffNominalTolerance.Leave, cboOnOffNominal.SelectedIndexChanged

        'Keep this sub from acting before initial load as it creates errors
        If loadingCompleted = False Then Exit Sub

        ' CheckInputs runs first so TP holds the current temperature and head before the point is
        ' recalculated.
        CheckInputs()

        ' The tooltip is cleared because lblUnc_MouseHover refills it only for a positive
        ' uncertainty, which keeps an old breakdown from showing.
        ToolTip1.SetToolTip(lblUnc, "")
        Try
            'Calculate pressure and update values
            Select Case TargetContrlPnl.SelectedTab.Name
                Case "WeightStackPnl"
                    TP.Code = txtCode.Text

                    ' Non-numeric trim text becomes 0, and the text is rewritten in CSng form, so
                    ' "1.50" becomes "1.5".
                    If IsNumeric(txtTrimMass.Text) = False Then txtTrimMass.Text = "0"
                    TP.TrimMass = CSng(txtTrimMass.Text)
                    txtTrimMass.Text = CSng(txtTrimMass.Text).ToString

                    ' The weight stack tab passes 0 to RecalcPoint, while the two target tabs pass
                    ' 1.
                    RecalcPoint(TP, 0)

                Case "TargPressPnl"
                    If IsNumeric(txtTarget.Text) = False Then txtTarget.Text = "0.0"
                    TP.Target = CDbl(txtTarget.Text)
                    txtTarget.Text = CDbl(txtTarget.Text).ToString
                    If IsNumeric(txtTolerance.Text) = False Then txtTolerance.Text = "0.0"
                    txtTolerance.Text = CSng(txtTolerance.Text).ToString

                    'if tolerance is percent than calculate up else leave as typed.
                    If radPercent.Checked = True Then
                        ' A percent tolerance is scaled by the target. For example, 0.5% of a
                        ' target of 200 gives 1.0. Abs keeps the tolerance positive for a negative
                        ' target.
                        TP.Tolerance = Abs(CSng(txtTolerance.Text) / 100 * CSng(TP.Target))
                    Else
                        TP.Tolerance = CSng(txtTolerance.Text)
                    End If

                    RecalcPoint(TP, 1)
                Case Else

                    If IsNumeric(txtTargetGauge.Text) = False Then txtTargetGauge.Text = "0.0"
                    txtTargetGauge.Text = CDbl(txtTargetGauge.Text).ToString
                    TP.Target = CDbl(txtTargetGauge.Text)

                    If IsNumeric(txtResolution.Text) = False Then txtResolution.Text = "0.0"
                    If IsNumeric(txtRepeatability.Text) = False Then txtRepeatability.Text = "0.0"
                    If IsNumeric(txtOffNominalTolerance.Text) = False Then txtOffNominalTolerance.Text = "0.0"

                    txtResolution.Text = CSng(txtResolution.Text).ToString
                    txtRepeatability.Text = CSng(txtRepeatability.Text).ToString
                    txtOffNominalTolerance.Text = CSng(txtOffNominalTolerance.Text).ToString

                    ' For index 1, the tolerance is one eighth of the resolution, so a resolution
                    ' of 0.1 gives 0.0125. Otherwise the typed off-nominal tolerance is used.
                    If cboOnOffNominal.SelectedIndex = 1 Then
                        TP.Tolerance = CSng(txtResolution.Text) / 8
                    Else
                        TP.Tolerance = CSng(txtOffNominalTolerance.Text)
                    End If

                    RecalcPoint(TP, 1)
            End Select
        Catch ex As InvalidCastException

            ' Only invalid casts are caught here, and DisplayResults still runs afterwards.
            MsgBox("An error has occured. Please contact Contoso Metrology with error message: Invalid Cast Recalc")
        End Try

        'Update textboxes with correct values
        DisplayResults()

    End Sub

    Private Sub CheckInputs()

        Try

            ' When pistons exist but the selected piston or weight set shows empty text, the user
            ' is told and the remaining checks are skipped.
            If cboModelRange.Items.Count > 0 Then

                If cboModelRange.SelectedItem.ToString = "" Then
                    MsgBox("No piston selected. Please add your piston using the Manage Dead Weight Testers menu.")
                    Exit Sub

                ElseIf cboWeightSet.SelectedItem.ToString = "" Then
                    MsgBox("No weightset selected. Please add your weight sets using the Manage Dead Weight Testers menu.")
                    Exit Sub
                End If
            End If

            ' The gravity is only a warning beyond 0.04 m/s² from standardGrav. For example, a
            ' difference of 0.05 warns but does not stop the checks.
            If Abs(Val(btnGravity.Text) - standardGrav) > 0.04 Then MsgBox("Check Gravity - long way from normal")

            'Check ambient temp inputs for numeric values
            If (IsNumeric(txtTemperature.Text) = False) Or (IsNumeric(txtTemperatureUnc.Text) = False) Then
                ' The method returns early with the previous TP temperatures left in place.
                MsgBox("Temperature values needs to be a number only")
                Exit Sub

            Else
                'Convert temperatures to single and resave value and updatetestline based on new values

                txtTemperature.Text = CSng(txtTemperature.Text).ToString
                txtTemperatureUnc.Text = CSng(txtTemperatureUnc.Text).ToString
                TP.Temperature = CSng(txtTemperature.Text)
                TP.TempUnc = CSng(txtTemperatureUnc.Text)

            End If

            'Check head units
            If txtHead.Text = "" Then txtHead.Text = "0"
            If txtHeadUnc.Text = "" Then txtHeadUnc.Text = "0"

            If IsNumeric(txtHead.Text) = False Or IsNumeric(txtHeadUnc.Text) = False Then
                MsgBox("Head values needs to be a number only")
                Exit Sub
            Else
                TP.Head = CDbl(txtHead.Text)
                TP.HeadUnc = CDbl(txtHeadUnc.Text)
            End If

        Catch ex As InvalidCastException
            MsgBox("An error has occured. Please contact Contoso Metrology with error message: Invalid Cast CheckInp")

        End Try

    End Sub

    ''' <summary>
    ''' The stack graphic, the result labels and the warnings are refreshed from TP, and the Add
    ''' button is enabled or disabled to match the range check.
    ''' </summary>
    Private Sub DisplayResults()

        UpdateStackGraphic()
        txtCode.Text = TP.Code
        txtTrimMass.Text = TP.TrimMass.ToString

        ' With a zero target outside the weight stack tab, the range check is skipped and adding
        ' stays enabled.
        If TP.Target = 0 And (Not TargetContrlPnl.SelectedTab Is WeightStackPnl) Then
            AddPoint.Enabled = True 'We aren't entering test point but free weights- pressure is meaningless
        Else

            If MultiPanel.Enabled = False Then AddPoint.Enabled = True
            If Not TP.Pressure = 0 Then
                ' The pressure is converted to kPa and then to the weight set's units before the
                ' range check, with a 5% margin. For example, minP 10 with NomPFactor 1 raises the
                ' alarm below 9.5.
                If Abs(TP.Pressure * TP.UnitFactor / getUnitConversion(TP.WeightSet.units)) < TP.WeightSet.minP * TP.Piston.NomPFactor * 0.95 Then
                    TP.Alarm1 = "Target is below range for this piston/weight set"
                    TP.Uncertainty = 0
                    AddPoint.Enabled = False
                End If
                If TP.Pressure * TP.UnitFactor / getUnitConversion(TP.WeightSet.units) > TP.WeightSet.maxP * TP.Piston.NomPFactor * 1.05 Then
                    TP.Alarm1 = "Target is above range for this piston/weight set"
                    TP.Uncertainty = 0
                    AddPoint.Enabled = False
                End If
            End If

        End If

        'Show no pressure if pressure = 0 while a target is set
        If TP.Pressure = 0 And (Not TP.Target = 0) Then
            ' A zero pressure with a non-zero target is shown as blank rather than 0.
            lblPressure.Text = ""
        Else
            lblPressure.Text = NumStr(TP.Pressure, 6)
        End If

        lblUnc.Text = NumStr(TP.Uncertainty, 2) & " " & cboUnits.Text

        'Show the certificate info/trim in Weightload tab
        If Not TargetContrlPnl.SelectedTab.Equals(WeightStackPnl) Then
            Panel4.Visible = True
            lblCodeResult.Text = TP.Code
            lblTrimResult.Text = TP.TrimMass.ToString

        Else
            Panel4.Visible = False
        End If

        ' Any alarm clears the pending test point, so a point outside the range cannot be added.
        If (TP.Alarm1 <> "" Or TP.Alarm2 <> "") Then ClearTestPoint()


        lblWarning1.Text = TP.Alarm1
        ' Each warning sign is visible exactly when its alarm text is non-empty.
        If TP.Alarm1 = "" Then lblWarningSign1.Visible = False Else lblWarningSign1.Visible = True
        lblWarning2.Text = TP.Alarm2
        If TP.Alarm2 = "" Then lblWarningSign2.Visible = False Else lblWarningSign2.Visible = True


    End Sub

End Class
