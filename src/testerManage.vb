' Shows each pressurebalance entry of the XML file at PressureForm.calvetoFilePath as one grid
' row, and lets the user delete or add entries. Every delete or add reloads the file and rebuilds
' the grid so it matches what is on disk, and a delete also refreshes PressureForm's piston list.
Imports System.Xml.Linq
Public Class testerManage

    Private Sub testerManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub PopulateGrid()

        ' An empty namespace lets Descendants match unqualified pressurebalance elements at any
        ' depth.
        Dim xmlns As XNamespace = ""
        Dim pressurebalance_xName As XName = xmlns + "pressurebalance"

        Dim xmlDoc As XDocument
        xmlDoc = XDocument.Load(PressureForm.calvetoFilePath)

        Dim all = From balance In xmlDoc.Descendants(pressurebalance_xName)

        Dim gridTable As New DataTable
        With gridTable
            .Columns.Add("Certificate")
            .Columns.Add("Date")
            .Columns.Add("Make & Model")
            .Columns.Add("Serial No.")
            .Columns.Add("Piston(s)")
        End With

        Dim row As DataRow

        For Each it In all

            row = gridTable.NewRow

            row.Item("Certificate") = it.<certNo>.Value
            row.Item("Date") = it.<certDate>.Value
            row.Item("Make & Model") = it.<manufacturer>.Value & " " & it.<model>.Value
            row.Item("Serial No.") = it.<sn>.Value

            ' Pistons share one cell, one per line; two pistons give "name1 sn1", a line break,
            ' then "name2 sn2". The cell of a new row starts empty, so the first piston goes in
            ' without a leading break.
            For Each pist In it.<piston>
                If row.Item("Piston(s)").ToString = "" Then
                    row.Item("Piston(s)") = pist.<range>.@name & " " & pist.<range>.<sn>.Value
                Else
                    row.Item("Piston(s)") = row.Item("Piston(s)").ToString & vbNewLine & pist.<range>.@name & " " & pist.<range>.<sn>.Value
                End If
            Next

            gridTable.Rows.Add(row)

        Next

        ' A fresh table replaces the old one, so no stale rows remain.
        existingGrid.DataSource = gridTable

    End Sub

    Private Sub existingGrid_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles existingGrid.SelectionChanged
        ' Delete is enabled only while a row is selected, because the delete handler reads the
        ' first selected row.
        If existingGrid.SelectedRows.Count <> 0 Then
            deleteBtn.Enabled = True
        Else
            deleteBtn.Enabled = False
        End If
    End Sub

    Private Sub deleteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteBtn.Click, existingGrid.UserDeletingRow

        Dim xmlns As XNamespace = ""
        Dim pressurebalance_xName As XName = xmlns + "pressurebalance"

        Dim xmlDoc As XDocument
        xmlDoc = XDocument.Load(PressureForm.calvetoFilePath)

        ' Matching is by certificate number, so every entry sharing the selected row's number is
        ' removed.
        Dim toDelete = From balance In xmlDoc.Descendants(pressurebalance_xName) _
        Where balance.<certNo>.Value = CStr(existingGrid.SelectedRows(0).Cells("Certificate").Value)

        ' The query is re-evaluated on each Count and index, so a removed element drops out and
        ' the loop ends once none match.
        While toDelete.Count() <> 0
            toDelete(0).Remove()
        End While

        xmlDoc.Save(PressureForm.calvetoFilePath)

        PopulateGrid()
        PressureForm.updatePistonList()
    End Sub

    Private Sub addBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addBtn.Click
        PressureForm.ImportCALVETOFileDialog(True)
        ' The grid is rebuilt so imported entries appear.
        PopulateGrid()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
