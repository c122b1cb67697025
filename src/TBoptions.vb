''' <summary>
''' Lets the user choose which TestBuilder grid columns are shown and in what order, and saves that
''' choice under a TBoptions element in the XML file at PressureForm.calvetoFilePath. On load it
''' fills a two-column table of names and include flags, either from the saved list or, if none
''' exists, from every column of PressureForm.testPoints with all included. The move buttons reorder
''' rows of that table. OK then walks it in order to set visibility and display order on
''' TestBuilder.testGrid, and writes the list back to the file.
''' </summary>
Public Class TBoptions
    ''' <summary>
    ''' Filled on load and bound to TBoptionsGrid. The move handlers change it through the grid's
    ''' DataSource, and OK reads it back, so row order here is the user's chosen order.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim editedXML As XDocument
        Dim displayIndex As Integer = 0

        Me.DialogResult = Windows.Forms.DialogResult.OK
        editedXML = XDocument.Load(PressureForm.calvetoFilePath)
        Dim newElementList As New XElement("TBoptions")
        Dim newElementList1, newElementName, newElementshow As XElement
        ' Only included rows use up display indices. If three rows have Include set to True,
        ' False, True, the first and third get DisplayIndex 0 and 1 and the second is hidden.
        For Each row As DataRow In dt.Rows
            newElementList1 = New XElement("column")
            newElementName = New XElement("colName")
            newElementshow = New XElement("colShow")
            newElementList1.Add(newElementName)
            newElementList1.Add(newElementshow)
            newElementName.Value = row.Item(0).ToString
            newElementList.Add(newElementList1)
            If CBool(row.Item(1)) = True Then
                TestBuilder.testGrid.Columns(row.Item(0).ToString).Visible = True
                TestBuilder.testGrid.Columns(row.Item(0).ToString).DisplayIndex = displayIndex
                newElementshow.Value = "True"
                displayIndex += 1
            Else
                TestBuilder.testGrid.Columns(row.Item(0).ToString).Visible = False
                newElementshow.Value = "False"
            End If
        Next
        ' When the root has no TBoptions element, Element returns Nothing and ReplaceWith throws
        ' NullReferenceException, so the new list is appended to the root instead.
        Try
            editedXML.Root.Element("TBoptions").ReplaceWith(newElementList)
        Catch ex As NullReferenceException
            editedXML.Root.Add(newElementList)

        End Try

        editedXML.Save(PressureForm.calvetoFilePath)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TBoptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim row As DataRow
        Dim column As DataColumn

        Dim xn As XNamespace = ""
        Dim Root As XName = xn.GetName("TBoptions")
        Dim node As XName = xn.GetName("column")
        Dim n As XName = xn.GetName("colName")
        Dim sh As XName = xn.GetName("colShow")
        ' Clear removes rows but keeps the schema, so the two columns are added only on the first
        ' load of this form instance.
        dt.Clear()
        If dt.Columns.Count = 0 Then

            dt.Columns.Add("TestBuilder Headings", Type.GetType("System.String"))
            dt.Columns.Add("Include", Type.GetType("System.Boolean"))
        End If

        Dim xmlDoc As XDocument = XDocument.Load(PressureForm.calvetoFilePath)
        ' Selects, for each TBoptions element that has children, its column descendants; only the
        ' first such list is read below.
        Dim columnLists = (From elem In xmlDoc.Descendants(Root) Where elem.HasElements).Select _
        (Function(parent)
             Return parent.Descendants(node)
         End Function)

        If columnLists.Count > 0 Then
            For Each rowNode In columnLists(0)

                row = dt.NewRow
                row.Item(0) = rowNode.Elements(n).Value
                ' Any colShow text other than exactly "True", including a missing element, counts
                ' as not included.
                If rowNode.Elements(sh).Value = "True" Then
                    row.Item(1) = True
                Else
                    row.Item(1) = False
                End If

                dt.Rows.Add(row)
            Next
        Else
            For Each column In PressureForm.testPoints.Columns
                row = dt.NewRow
                row.Item(0) = column.ColumnName
                row.Item(1) = True
                dt.Rows.Add(row)
            Next
        End If

        TBoptionsGrid.AutoGenerateColumns = True
        TBoptionsGrid.DataSource = dt
        TBoptionsGrid.Columns(0).Width = 200
        ' Names stay read-only because OK looks grid columns up by them; only the Include checkbox
        ' is editable.
        TBoptionsGrid.Columns(0).ReadOnly = True
        TBoptionsGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        TBoptionsGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub moveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles moveUp.Click
        Dim source As DataTable = TBoptionsGrid.DataSource
        Dim newRow As DataRow
        Dim index As Integer
        ' SelectedRows(0) needs a selection; the SelectionChanged handler keeps both move buttons
        ' disabled unless exactly one row is selected.
        index = TBoptionsGrid.SelectedRows(0).Index
        If index > 0 Then
            newRow = source.NewRow
            ' Values are copied into a fresh row, the original is removed and the copy is inserted
            ' one place up. Reselecting it keeps the same entry selected for repeated clicks.
            newRow.ItemArray = source.Rows(index).ItemArray
            source.Rows.RemoveAt(index)
            source.Rows.InsertAt(newRow, index - 1)
            TBoptionsGrid.Rows(index - 1).Selected = True
        End If
    End Sub

    Private Sub TBoptionsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoptionsGrid.SelectionChanged
        If TBoptionsGrid.SelectedRows.Count = 1 Then
            moveUp.Enabled = True
            moveDown.Enabled = True
        Else
            moveUp.Enabled = False
            moveDown.Enabled = False
        End If
    End Sub

    Private Sub moveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles moveDown.Click
        Dim source As DataTable = TBoptionsGrid.DataSource
        Dim newRow As DataRow
        Dim index As Integer
        index = TBoptionsGrid.SelectedRows(0).Index
        ' The bound is taken from the grid's RowCount, so the row at the grid's last index cannot
        ' move further down.
        If index < (TBoptionsGrid.RowCount - 1) Then
            newRow = source.NewRow
            newRow.ItemArray = source.Rows(index).ItemArray
            source.Rows.RemoveAt(index)
            source.Rows.InsertAt(newRow, index + 1)
            TBoptionsGrid.Rows(index + 1).Selected = True
        End If
    End Sub
End Class
