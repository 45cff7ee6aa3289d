' Keeps the bill grid's totals up to date and reacts to clicks on its button columns. Each row's
' total is a base amount plus two charges, each either taken as entered or worked out from three
' cells, plus three extra charges that settings can override. Clicking a row can open a bill,
' reload the grid, or remove the row and recalculate the totals. A separate function derives the
' next invoice number from the grid's last row.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.Keys
Imports DevExpress.XtraEditors
Imports RoomPaymentLite.Support

#End Region

Partial Public Class frmMainBill
    Inherits XtraForm

    ''' <summary>
    ''' Starts from a stored default and, when the row-count test passes, uses the last row's value
    ''' in a fixed column plus a stored step instead, so the result follows that last row.
    ''' </summary>
    Function NewInvoice() As Integer
        Dim myRec As Integer = dgvData.Rows.Count - EmbeddedResource.ReadInt32(4092)
        Dim LastRow = EmbeddedResource.ReadInt32(4096)
        Dim irow As DataGridViewRow = New DataGridViewRow
        If If(myRec < EmbeddedResource.ReadInt32(4100), 1, 0) = EmbeddedResource.ReadInt32(4104) Then
            ' Enumerable.Last throws on an empty sequence, so this branch needs the grid to hold
            ' at least one row.
            irow = dgvData.Rows.OfType(Of DataGridViewRow).Last
            LastRow = CInt(irow.Cells(EmbeddedResource.ReadInt32(4108)).Value + EmbeddedResource.ReadInt32(4112))
        End If
        Return LastRow
    End Function

    ''' <summary>
    ''' Deletes only when the clicked column's name matches the stored name, and only for a
    ''' committed current row.
    ''' </summary>
    Private Sub RemoveCurrentRow(ByVal columnName As String)
        ' Without a current row, or on the uncommitted new row, there is nothing to remove.
        If columnName = StringResourceTable.ReadString(5580) AndAlso dgvData.CurrentRow IsNot Nothing AndAlso Not dgvData.CurrentRow.IsNewRow Then
            dgvData.Rows.Remove(dgvData.CurrentRow)
            ' Recalculating right after the delete keeps the other rows' totals current.
            CalculateBillAmounts()
        End If
        ' The year is copied from txtYear to cmbYear whether or not a row was removed.
        ControlTextCopier.Invoke(txtYear, cmbYear)
    End Sub

    Private Sub CalculateBillAmounts()
        If dgvData.RowCount = EmbeddedResource.ReadInt32(4124) Then Exit Sub
        Dim rowIndex As Integer = EmbeddedResource.ReadInt32(4128)
        Dim total As Double = EmbeddedResource.ReadDouble(4132)
        Dim firstCharge As Double = EmbeddedResource.ReadDouble(4140)
        Dim secondCharge As Double = EmbeddedResource.ReadDouble(4148)
        Dim extraCharge1, extraCharge2, extraCharge3 As Double
        For rowIndex = EmbeddedResource.ReadInt32(4156) To dgvData.Rows.Count - EmbeddedResource.ReadInt32(4160) Step EmbeddedResource.ReadInt32(4276)
            ' Late-bound comparison of the flag cell with a Boolean; when it matches, the charge
            ' is taken as entered.
            If dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4164)).Value = (EmbeddedResource.ReadInt32(4168) <> 0) Then
                firstCharge = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4176)).Value)
            Else
                ' Otherwise the charge is (first cell − second cell) × third cell, so 150 and 120
                ' with a rate of 2 give 60.
                firstCharge = CDbl(ObjectMultiplier.Invoke(ObjectSubtractor.Invoke(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4180)).Value, dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4184)).Value), dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4188)).Value))
            End If
            If dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4192)).Value = (EmbeddedResource.ReadInt32(4196) <> 0) Then
                secondCharge = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4204)).Value)
            Else
                secondCharge = CDbl(ObjectMultiplier.Invoke(ObjectSubtractor.Invoke(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4208)).Value, dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4212)).Value), dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4216)).Value))
            End If
            extraCharge1 = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4220)).Value)
            extraCharge2 = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4224)).Value)
            extraCharge3 = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4228)).Value)
            ' Each settings flag, when it matches, replaces that extra charge with a stored amount
            ' for every row.
            If If(SettingsModule.Settings.ExtraFlag1, 1, 0) = EmbeddedResource.ReadInt32(4232) Then extraCharge1 = EmbeddedResource.ReadDouble(4236)
            If If(SettingsModule.Settings.ExtraFlag2, 1, 0) = EmbeddedResource.ReadInt32(4244) Then extraCharge2 = EmbeddedResource.ReadDouble(4248)
            If If(SettingsModule.Settings.ExtraFlag3, 1, 0) = EmbeddedResource.ReadInt32(4256) Then extraCharge3 = EmbeddedResource.ReadDouble(4260)
            ' The sum is a late-bound Object + Double, so the base cell must hold something
            ' convertible to a number.
            total = CDbl(dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4268)).Value + firstCharge + secondCharge + extraCharge1 + extraCharge2 + extraCharge3)
            ' The total is written back into the row, so callers see the result only in the grid.
            dgvData.Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(4272)).Value = total
        Next
    End Sub

    Private Sub OnGridCellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvData.CellContentClick
        Dim columnName As String
        ' The column index minus a stored offset picks the action, and offsets other than 0, 1 and
        ' 2 do nothing.
        Select Case e.ColumnIndex - EmbeddedResource.ReadInt32(4280)
            Case 0
                columnName = dgvData.Columns(e.ColumnIndex).Name
                If columnName = StringResourceTable.ReadString(5496) Then
                    LoadRoomBill()
                    ' The row index is saved only after LoadRoomBill returns.
                    SettingsState.SelectedRowIndex = e.RowIndex
                End If
            Case 1
                LoadBillGrid(dgvData.Columns(e.ColumnIndex).Name)
                ' Moves focus to a fixed column in a row counted back from the end of the reloaded
                ' grid.
                dgvData.CurrentCell = dgvData(EmbeddedResource.ReadInt32(4292), dgvData.Rows.Count - EmbeddedResource.ReadInt32(4296))
            Case 2
                RemoveCurrentRow(dgvData.Columns(e.ColumnIndex).Name)
        End Select
    End Sub

End Class
