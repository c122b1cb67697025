''' <summary>
''' Manages user-defined units: each one is held in PressureForm's Units collection and cboUnits
''' list under its name plus " (custom)", and is saved as a unitconversion element under the units
''' element of an XML file in the application data folder. Adding and deleting change PressureForm's
''' in-memory state first, then load, edit and save the file, and then call populateTable. The grid
''' is therefore rebuilt from the file, not from memory. Deletes started in the grid go through the
''' same Delete method.
''' </summary>
Public Class frmUserUnit

    Private filePath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\MivoLin\APLdata.aplx"

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtUnitname.Text = "" Then
            MsgBox("Unit name cannot be blank")
            Exit Sub
        End If
        If Not IsNumeric(txtConversion.Text) Then
            MsgBox("Conversion must be a number")
            Exit Sub
        End If

        ' The suffixed key lets "bar" become "bar (custom)", so a custom unit can sit beside a
        ' built-in unit of the same plain name.
        If PressureForm.Units.ContainsKey(txtUnitname.Text & " (custom)") Then
            MsgBox("A custom unit with this name already exists. Please specify a different name or remove the existing unit first.", , "Unit already exists")
            Exit Sub
        End If

        ' CDbl reads the number as IsNumeric does above, and as the start reads the saved text.
        PressureForm.Units.Add(txtUnitname.Text & " (custom)", CDbl(txtConversion.Text))
        PressureForm.cboUnits.Items.Add(txtUnitname.Text & " (custom)")

        'Save the changes
        Dim xDoc As New Xml.XmlDocument
        xDoc.XmlResolver = Nothing
        Try
            ' If loading or saving fails, only a message is shown; the unit stays added in memory
            ' and is still selected below.
            xDoc.Load(filePath)
            Dim convNode As Xml.XmlElement = xDoc.CreateElement("unitconversion")
            Dim attrUnit As Xml.XmlAttribute = xDoc.CreateAttribute("Unit")
            attrUnit.Value = txtUnitname.Text & " (custom)"
            convNode.Attributes.Append(attrUnit)

            Dim unitNode As Xml.XmlElement = xDoc.CreateElement("Unit")
            unitNode.InnerText = txtUnitname.Text
            Dim facNode As Xml.XmlElement = xDoc.CreateElement("Factor")
            ' The factor is written as typed, not as the parsed Double.
            facNode.InnerText = txtConversion.Text
            Dim refNode As Xml.XmlElement = xDoc.CreateElement("Reference")
            refNode.InnerText = "user defined"

            convNode.AppendChild(unitNode)
            convNode.AppendChild(facNode)
            convNode.AppendChild(refNode)


            ' Creates the units container on first use, so the file does not need to have one
            ' already.
            If xDoc.DocumentElement.Item("units") Is Nothing Then
                Dim uNode As Xml.XmlElement = xDoc.CreateElement("units")
                xDoc.DocumentElement.AppendChild(uNode)
            End If

            xDoc.DocumentElement.Item("units").AppendChild(convNode)
            xDoc.Save(filePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        PressureForm.cboUnits.SelectedItem = txtUnitname.Text & " (custom)"
        txtUnitname.ResetText()
        txtConversion.ResetText()
        populateTable()

    End Sub

    Private Sub frmUserUnit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        populateTable()
    End Sub

    Private Sub populateTable()


        Dim xDoc As New Xml.XmlDocument
        xDoc.XmlResolver = Nothing
        ' This load has no error handling, so a missing or invalid file raises in the calling
        ' handler.
        xDoc.Load(filePath)
        Dim dtUnits As New DataTable


        dtUnits.Columns.Add("Unit Name")
        dtUnits.Columns.Add("Conversion Factor")


        If xDoc.DocumentElement.Item("units") IsNot Nothing Then
            ' Each child of units is expected to be an element with Unit and Factor children.
            For Each aUnitNode As Xml.XmlElement In xDoc.DocumentElement.Item("units")
                Dim aRow As DataRow = dtUnits.NewRow


                ' The name is shown without the suffix; Delete appends " (custom)" again to find
                ' the unit in PressureForm.
                aRow.Item("Unit Name") = aUnitNode.Item("Unit").InnerText
                aRow.Item("Conversion Factor") = aUnitNode.Item("Factor").InnerText

                dtUnits.Rows.Add(aRow)
            Next
        End If

        UnitsGrid.DataSource = dtUnits
        ' Leaves no row selected after each rebuild.
        For Each aRow As DataGridViewRow In UnitsGrid.Rows
            aRow.Selected = False
        Next

    End Sub

    Private Sub UnitsGrid_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles UnitsGrid.UserDeletingRow
        Delete(e.Row)

        ' Delete has already removed the unit and rebound the grid, so the grid's own row removal
        ' is cancelled.
        e.Cancel = True
    End Sub

    Private Sub Delete(ByVal row As System.Windows.Forms.DataGridViewRow)


        PressureForm.cboUnits.Items.Remove(CStr(row.Cells("Unit Name").Value) & " (custom)")
        PressureForm.Units.Remove(CStr(row.Cells("Unit Name").Value) & " (custom)")
        ' Removing the selected entry leaves SelectedIndex at -1, so the first entry is selected
        ' instead.
        If PressureForm.cboUnits.SelectedIndex < 0 Then PressureForm.cboUnits.SelectedIndex = 0

        Dim xDoc As New Xml.XmlDocument
        xDoc.XmlResolver = Nothing

        Dim aNode As Xml.XmlElement = Nothing
        Try
            xDoc.Load(filePath)

            ' Matches on the plain Unit text; if several elements match, the last one is removed.
            For Each aXmlNode As Xml.XmlElement In xDoc.DocumentElement.Item("units").ChildNodes
                If aXmlNode.Item("Unit").InnerText = CStr(row.Cells("Unit Name").Value) Then aNode = aXmlNode
            Next
            If aNode IsNot Nothing Then xDoc.DocumentElement.Item("units").RemoveChild(aNode)
            xDoc.Save(filePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        populateTable()
    End Sub

    
    Private Sub DeleteUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteUnit.Click
        ' DeleteUnit is enabled only while a row is selected, which keeps index 0 valid here.
        Delete(UnitsGrid.SelectedRows(0))
    End Sub

    Private Sub UnitsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitsGrid.SelectionChanged
        If UnitsGrid.SelectedRows.Count > 0 Then
            DeleteUnit.Enabled = True
        Else
            DeleteUnit.Enabled = False
        End If
    End Sub
End Class
