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

    Private Sub OnBillGridCellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim isCustomChecked, isWaterChecked As Boolean
        ' Clicks on rows with an index below 15 change nothing and skip recalculation. Row 15 and
        ' later respond.
        If e.RowIndex >= 15 Then

            If dgvMainRoom.Columns(e.ColumnIndex).Name = "Custom" Then

                ' A cell whose value is Nothing converts to False, so the first click on it checks
                ' it.
                isCustomChecked = CBool(dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If isCustomChecked = True Then
                    dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
                ' This runs after the flip so the totals use the new value.
                CalculateBillAmounts()
            End If

            If dgvMainRoom.Columns(e.ColumnIndex).Name = "Water" Then

                isWaterChecked = CBool(dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                If isWaterChecked = True Then
                    dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Else
                    dgvMainRoom.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                End If
                CalculateBillAmounts()
            End If
        End If

    End Sub

#End Region

End Class
