''' <summary>
''' Shows the shared table of test points in a grid and keeps it in step with the main form. Every
''' edit goes through PressureForm.testPoints: deletion, clearing and moving rows all change the
''' table, and the grid follows through its binding. The table's and grid's add, remove and clear
''' events all run one handler, which updates the point counter on the main form and the empty-list
''' overlay. On load, column visibility and display order are read from the settings XML file, and
''' copying to the clipboard briefly relabels its menu item through a one-second timer.
''' </summary>
Public Class TestBuilder
    Public Sub DeleteRow() Handles DeleteSelectedPointToolStripMenuItem.Click 'Delete row from TestBuilder
        ' The check counts selected cells, but only fully selected rows are removed, so a
        ' selection of loose cells deletes nothing.
        If testGrid.SelectedCells.Count > 0 Then
            Dim row As DataGridViewRow
            ' The point is removed from the bound table, which removes its grid row; Mono's
            ' Rows.Remove would only drop the row from the grid.
            For Each row In testGrid.SelectedRows
                PressureForm.testPoints.Rows.Remove(CType(row.DataBoundItem, DataRowView).Row)
            Next
        End If
    End Sub

    ' Mono's grid raises no RowsAdded for the rows of its bound table, so the binding and the
    ' table's own events update the counter and the overlay too.
    Private WithEvents points As DataTable = PressureForm.testPoints

    Dim extraCols() As String = {"Conversion Factor", "Gravity Uncert (m/s²)", "Temperature Uncert (ºC)", "Head Uncert (mm)", "Certificate"}
    Dim customCols As New Collection

    Public Sub Reset() Handles ClearAllPointsToolStripMenuItem.Click
        ' Clearing the bound table raises TableCleared, which updates the counter and the empty
        ' overlay.
        PressureForm.testPoints.Clear()
        ' Sets the counter straight away as well, from the grid's row count after the clear.
        PressureForm.TBmemoryLbl.Text = testGrid.Rows.Count
    End Sub

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        Try

            ' The copy mode is read from the menu check mark on every copy, so the toggle below
            ' takes effect on the next copy.
            If IncludeHeadingsWhenCoptingToolStripMenuItem.Checked Then
                testGrid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

            Else
                testGrid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
            End If
            My.Computer.Clipboard.Clear()

            ' Every cell is selected so that GetClipboardContent returns the whole table, not just
            ' what the user had highlighted.
            testGrid.SelectAll()
            Dim dataObj As DataObject = testGrid.GetClipboardContent()
            If dataObj IsNot Nothing Then
                My.Computer.Clipboard.SetDataObject(dataObj)
                tim1.Interval = 1000
                CopyToClipboardToolStripMenuItem.Text = "      Copied     "
                ' Removing before adding leaves exactly one subscription however many times the
                ' user copies, so RestoreCopyText runs once per tick.
                RemoveHandler tim1.Tick, AddressOf Me.RestoreCopyText
                AddHandler tim1.Tick, AddressOf Me.RestoreCopyText
                tim1.Start()
            End If
            ' Clearing the selection afterwards raises SelectionChanged, which disables the delete
            ' and move items until the user selects again.
            testGrid.ClearSelection()
        Catch ex As Exception
            MsgBox("There was an error copying to the clipboard.  Please restart CALVETO Pressure 2 and try again." & vbNewLine & _
                   "If the problem persists please contact Example Calibration Services.")
        End Try
    End Sub

    Private Sub testGrid_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each column As DataGridViewColumn In testGrid.Columns
            ' Every header is reset to the grid's regular font first, so only the currently sorted
            ' column's header ends up bold.
            column.HeaderCell.Style.Font = New Font(testGrid.DefaultCellStyle.Font, FontStyle.Regular)
        Next
        testGrid.SortedColumn.HeaderCell.Style.Font = New Font(testGrid.SortedColumn.HeaderCell.Style.Font, FontStyle.Bold)
    End Sub

    Public Sub clearTable()
        testGrid.Rows.Clear()
    End Sub

    Private Sub TestBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim TBoptions_TBoptions As XName = "TBoptions"
        Dim TBoptions_TBoptions_column As XName = "column"
        Dim TBoptions_TBoptions_colName As XName = "colName"
        Dim TBoptions_TBoptions_colShow As XName = "colShow"

        'Bind testGrid to the testPoints DataSource.
        testGrid.DataSource = PressureForm.testPoints

        'Enable the Datagridview to scroll both horizontally and vertically
        testGrid.ScrollBars = ScrollBars.Both
        testGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        'Disable automated sort for .testGrid. Clicking on a column cell would sort the whole datatable
        'instead of just the one selected row.
        For Each column As DataGridViewColumn In testGrid.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The settings file is read again each time the form loads, so changes saved from the
        ' options dialog appear on the next open.
        Dim calvetoDoc As XDocument = XDocument.Load(PressureForm.calvetoFilePath)

        ' Query the customization data.
        Dim options As IEnumerable(Of IEnumerable(Of XElement)) = From el In calvetoDoc.Descendants(TBoptions_TBoptions) _
             Select el.Descendants(TBoptions_TBoptions_column)

        'Check that there is at least one element in the column Collection
        If options.Count > 0 Then
            ' idx counts only shown columns. For example, if the file lists A shown, B hidden and
            ' C shown, A gets display index 0, C gets 1 and B is hidden. Columns not named in the
            ' file keep their default visibility and order.
            Dim idx As Integer = 0
            ' Only the first TBoptions element in the file is used; any later ones are ignored.
            For Each item As XElement In options(0)
                For Each col As DataGridViewColumn In testGrid.Columns
                    If (item.Elements(TBoptions_TBoptions_colName).Value = col.Name) Then
                        If (item.Elements(TBoptions_TBoptions_colShow).Value = "True") Then
                            'Make the output Datagridview column visible
                            testGrid.Columns.Item(col.Name).Visible = True
                            'Set the datagridview column's index to its position in the options file
                            testGrid.Columns.Item(col.Name).DisplayIndex = idx
                            idx = idx + 1
                        Else
                            testGrid.Columns.Item(col.Name).Visible = False
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub testGrid_RowsRemoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles testGrid.RowsRemoved, testGrid.RowsAdded, testGrid.DataBindingComplete, points.RowChanged, points.TableCleared
        ' A closed Test Builder stays subscribed to the table.
        If IsDisposed Then Exit Sub
        ' The counter and overlay both follow the grid's row count, so they agree however the rows
        ' were changed.
        PressureForm.TBmemoryLbl.Text = testGrid.Rows.Count
        If testGrid.Rows.Count > 0 Then
            emptylbl.Visible = False
        Else
            emptylbl.Visible = True
        End If
    End Sub

    Private Sub testGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles testGrid.SelectionChanged
        ' Delete works on any number of selected rows, but moving needs exactly one, so both move
        ' items are enabled only for a single selection.
        If testGrid.SelectedRows.Count = 0 Then
            DeleteSelectedPointToolStripMenuItem.Enabled = False
            MoveDownToolStripMenuItem.Enabled = False
            MoveUpToolStripMenuItem.Enabled = False
        Else
            DeleteSelectedPointToolStripMenuItem.Enabled = True
            If testGrid.SelectedRows.Count = 1 Then
                MoveDownToolStripMenuItem.Enabled = True
                MoveUpToolStripMenuItem.Enabled = True
            Else
                MoveDownToolStripMenuItem.Enabled = False
                MoveUpToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub ViewOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewOptionsToolStripMenuItem.Click
        'Show the options form
        TBoptions.ShowDialog(Me)
    End Sub

    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        Try
            Dim AutoDt As DataTable = CType(testGrid.DataSource, DataTable)
            ' If nothing is selected, Item(0) throws and the empty Catch ends the click with no
            ' change.
            Dim ins As Integer = testGrid.SelectedRows.Item(0).Index
            If ins > 0 And testGrid.SelectedRows.Count = 1 Then
                ' The values are copied into a new row because RemoveAt deletes the original from
                ' the table. For example, with row 3 selected its values go into a new row, row 3
                ' is removed, the copy is inserted at 2, and grid row 2 is selected so the user
                ' can press again.
                Dim nr As DataRow = AutoDt.NewRow
                nr.ItemArray = AutoDt.Rows(ins).ItemArray
                AutoDt.Rows.RemoveAt(ins)
                AutoDt.Rows.InsertAt(nr, ins - 1)
                testGrid.ClearSelection()
                testGrid.Rows(ins - 1).Selected = True
            End If
        Catch
        End Try
    End Sub

    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        Try
            Dim AutoDt As DataTable = CType(testGrid.DataSource, DataTable)
            Dim ins As Integer = testGrid.SelectedRows.Item(0).Index
            ' The last row cannot move down. For example, with five rows the selected index must
            ' be below 4.
            If ins < testGrid.RowCount - 1 And testGrid.SelectedRows.Count = 1 Then
                Dim nr As DataRow = AutoDt.NewRow
                ' Same copy, remove and insert sequence as moving up, with the copy inserted one
                ' place lower.
                nr.ItemArray = AutoDt.Rows(ins).ItemArray
                AutoDt.Rows.RemoveAt(ins)
                AutoDt.Rows.InsertAt(nr, ins + 1)
                testGrid.ClearSelection()
                testGrid.Rows(ins + 1).Selected = True
            End If
        Catch
        End Try
    End Sub

    Private Sub IncludeHeadingsWhenCoptingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludeHeadingsWhenCoptingToolStripMenuItem.Click
        ' Flips the check mark by hand. The copy handler reads it on each copy.
        If IncludeHeadingsWhenCoptingToolStripMenuItem.Checked Then
            IncludeHeadingsWhenCoptingToolStripMenuItem.Checked = False
        Else
            IncludeHeadingsWhenCoptingToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' Opens the compiled help file from the Resources folder next to the executable, at a
        ' fixed topic ID.
        Help.ShowHelp(Me, Application.StartupPath & "\Resources\mivolinhlp.chm", HelpNavigator.TopicId, "150")
    End Sub

    Public Sub RestoreCopyText(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs one second after a copy and puts back the normal caption. Stopping the timer keeps
        ' it from firing again until the next copy starts it.
        CopyToClipboardToolStripMenuItem.Text = "Copy To Clipboard"
        tim1.Stop()
    End Sub

    ''' <summary>
    ''' A single timer created with the form, shared by the copy handler, which starts it, and
    ''' RestoreCopyText, which stops it.
    ''' </summary>
    Private tim1 As New Timer
End Class
