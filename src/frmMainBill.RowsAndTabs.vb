' Reorders the bill grid by moving the selected row down one position, enables the move buttons
' only on the first tab, and provides shared helpers that read a column's name, a row's new-row
' status and a row's cell text as strings.
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SQLite

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click

        ' An empty grid has no selected cell, so SelectedCells(0) below would fail.
        If dgvData.RowCount = 0 Then

            Exit Sub
        End If

        Try
            Dim grid As DataGridViewX = dgvData
            ' The row of the first selected cell is the one moved; a grid with rows but no
            ' selection throws here and the message box reports it.
            Dim nIndex As Integer = grid.SelectedCells(0).OwningRow.Index

            ' The last row has nowhere to go down, so nothing changes.
            If nIndex <> grid.Rows.Count - 1 Then

                Dim nColumn As Integer = grid.SelectedCells(0).OwningColumn.Index
                Dim gridRows As DataGridViewRowCollection = grid.Rows
                Dim row As DataGridViewRow = gridRows(nIndex)

                gridRows.Remove(row)
                ' After removal the later rows shift up, so inserting at nIndex + 1 lands the row
                ' just after its former neighbour, e.g. row 2 moves to index 3.
                gridRows.Insert(nIndex + 1, row)

                grid.Refresh()

                ' Select the same column in the row's new position, and only that cell.
                grid.ClearSelection()
                grid.Rows(nIndex + 1).Cells(nColumn).Selected = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region "Logic"

    Private Sub OnSelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged

        ' Tab 0 enables reordering and tabs 1 and 2 disable it; any other index leaves both
        ' buttons unchanged.
        Select Case SuperTabControl1.SelectedTabIndex

            Case 0

                btnMoveUp.Enabled = True

                btnMoveDown.Enabled = True

            Case 1, 2
                btnMoveUp.Enabled = False

                btnMoveDown.Enabled = False

        End Select

    End Sub

    Private Shared Function GetColumnName(ByVal column As DataGridViewColumn) As String
        Return column.Name
    End Function

    Private Shared Function IsRowChecked(ByVal row As DataGridViewRow) As Boolean
        ' True for every row except the grid's blank new-row placeholder.
        Return row.IsNewRow = False
    End Function

    Private Shared Function GetRowValues(ByVal row As DataGridViewRow) As String()
        ' Gives one string per cell, in the row's cell order.
        Return Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)().ToArray(), New Converter(Of DataGridViewCell, String)(AddressOf GetCellText))
    End Function

    Private Shared Function GetCellText(ByVal cell As DataGridViewCell) As String
        Return If(cell.Value IsNot Nothing, cell.Value.ToString(), "")
    End Function

#End Region

End Class
