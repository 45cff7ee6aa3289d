' Flips the checked state of a bill grid cell when the user clicks it in the "Custom" or "Water"
' column, then recalculates the bill amounts so the totals reflect the new state.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports System.Data.SQLite
Partial Public Class frmMainBill
    Inherits XtraForm
#Region "-=Grid=-"

    ''' <summary>
    ''' Writes the cell value directly instead of relying on the grid's own checkbox editing.
    ''' </summary>
    Private Sub OnBillGridCellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellClick
        Dim isCustomChecked, isWaterChecked As Boolean
        ' Clicks on a header (row or column index -1) change nothing and skip recalculation.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

            If dgvData.Columns(e.ColumnIndex).Name = "Custom" Then

                ' An empty cell (Nothing) converts to False, so the first click sets it to True.
                isCustomChecked = CBool(dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If isCustomChecked = True Then
                    dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
                ' Runs after the value is written, so the recalculation sees the toggled state.
                CalculateBillAmounts()
            End If

            ' Clicks in any other column change nothing.
            If dgvData.Columns(e.ColumnIndex).Name = "Water" Then

                isWaterChecked = CBool(dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If isWaterChecked = True Then
                    dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
                CalculateBillAmounts()
            End If
        End If

    End Sub

#End Region

End Class
