' Loads a tab-separated bill file into the dgvData grid, saves the form's option checkboxes to the
' settings INI file, makes Enter move focus onward in several input controls, and moves a grid row
' up. The import click handler opens the file dialog, then calls the grid reset, ImportBillFile
' and the recalculation routines in that order. Errors from the import are shown in a message box
' rather than propagated.
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Maps a Boolean onto the CTrue/CFalse byte constants, so grid checkbox cells can be given
    ''' those values.
    ''' </summary>
    Public Function CheckBoxGrid(ByVal blnVal As Boolean) As Byte
        If blnVal = True Then
            Return CTrue
        Else
            Return CFalse
        End If
    End Function

    Private Sub ImportBillButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemImportCSV.Click
        Dim ofd As OpenFileDialog
        ofd = fncOpenFileDialog()
        With ofd
            .Title = STR_MAINBILL_ImportExcelTitle
            .Filter = STR_MAINBILL_ExcelSheetFilter
            .FileName = ""
            .Multiselect = False

            Try
                Dim dlgResult As DialogResult
                dlgResult = .ShowDialog()
                ' On cancel the grid is not reset or reloaded, but the amounts and period items
                ' below are still recalculated and the file name box is still overwritten.
                If dlgResult = Windows.Forms.DialogResult.OK Then
                    Call InitializeBillGrid()
                    ' Any failure while reading or copying lands in the Catch below, leaving the
                    ' grid with whatever rows were added before the failure.
                    Call ImportBillFile(.FileName)
                End If

                Call CalculateBillAmounts()
                Call FillPeriodItems()
                txtFileName.Text = .FileName
            Catch ex As Exception
                Dim dlgResult As DialogResult
                dlgResult = ShowMessageError(ex.Message, STR_MAINBILL_ImportActionFailed, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Runs on success, cancel and error alike, so the user always ends on this tab.
            SuperTabControl1.SelectedTab = SuperTabItem1
        End With
    End Sub

    ''' <summary>
    ''' The first line only fixes the column count, and its text is discarded. For example, a first
    ''' line with 5 tab-separated fields gives 5 unnamed columns. An empty file makes strLine
    ''' Nothing, so the Split throws.
    ''' </summary>
    Private Sub ImportBillFile(ByVal strFilename As String)
        Dim reader As System.IO.StreamReader
        reader = New System.IO.StreamReader(strFilename)
        Dim sdt As DataTable = fncDataTable()
        Try
            Dim strLine As String = reader.ReadLine

            Dim arrtest As String()
            arrtest = strLine.Split(CChar(vbTab))
            For Each part As String In arrtest
                sdt.Columns.Add(New DataColumn)
            Next

            'read the rest of rows
            Do
                strLine = reader.ReadLine
                ' In VB a Nothing string equals String.Empty, so this stops both at end of file
                ' and at the first blank line. Later lines are never read.
                If strLine = String.Empty Then
                    Exit Do
                End If
                Dim sdr As DataRow = sdt.NewRow
                ' A line with more fields than the header raises an exception. A line with fewer
                ' fields leaves the remaining columns at their defaults.
                sdr.ItemArray = strLine.Split(CChar(vbTab))
                sdt.Rows.Add(sdr)
            Loop

        Finally
            ' Closes the file even when parsing throws, before the exception reaches the click
            ' handler.
            reader.Close()
        End Try

        'loop through all data
        For iRowSdt As Integer = 0 To sdt.Rows.Count - 1
            ' Cells are addressed by iRowSdt, so the grid is expected to hold no rows before the
            ' import.
            dgvData.Rows.Add()
            ' Copies oBillSetting.ColumnCount cells, not the file's column count, so the file
            ' needs at least that many columns or Item throws.
            For iColumnSdt As Integer = 0 To oBillSetting.ColumnCount - 1
                dgvData.Rows(iRowSdt).Cells(iColumnSdt).Value = sdt.Rows(iRowSdt).Item(iColumnSdt).ToString()
            Next
        Next
    End Sub

    Private Sub txtFileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Swallows the Enter key and sends the STR_MAINBILL_NextControlKey sequence instead.
            ' The same pattern repeats in the other KeyDown handlers.
            e.SuppressKeyPress = CTrue
            SendKeys.Send(STR_MAINBILL_NextControlKey)
        End If
    End Sub

    Private Sub PrintBillReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintBillReport.Click
        ' Unlike the status options below, which save "1"/"0", this option saves CStr(Boolean),
        ' that is "True" or "False", so its reader must parse that form.
        IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyPrintReport, CStr(chkPrintBillReport.Checked))
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = CTrue
            SendKeys.Send(STR_MAINBILL_NextControlKey)
        End If
    End Sub

    Private Sub ApplyCheckedStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyChecked.Click
        If chkApplyChecked.Checked Then
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyChecked, CStr(1))
        Else
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyChecked, CStr(0))
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = CTrue
            SendKeys.Send(STR_MAINBILL_NextControlKey)
        End If
    End Sub

    Private Sub cmbPaperSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPaperSize.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = CTrue
            SendKeys.Send(STR_MAINBILL_NextControlKey)
        End If
    End Sub

    Private Sub dtpDatePrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDatePrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = CTrue
            SendKeys.Send(STR_MAINBILL_NextControlKey)
        End If
    End Sub

    Private Sub ApplyPaidStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyPaid.Click
        If chkApplyPaid.Checked Then
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyPaid, CStr(1))
        Else
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyPaid, CStr(0))
        End If
    End Sub

    Private Sub ApplyUnpaidStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyUnpaid.Click
        If chkApplyUnpaid.Checked Then
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyUnpaid, CStr(1))
        Else
            IniFile.WriteIniValue(_settingsFile, STR_MAINBILL_IniSection, STR_MAINBILL_IniKeyUnpaid, CStr(0))
        End If
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        Dim iColumn As Integer
        Dim dgvRow As DataGridViewRow
        Dim iRow As Integer
        Dim gridRows As DataGridViewRowCollection

        If dgvData.RowCount <> CZero Then
            Try
                With dgvData
                    ' Uses the first selected cell. With no selection this index throws, and the
                    ' Catch below shows the message.
                    iRow = .SelectedCells(0).OwningRow.Index
                    If iRow = 0 Then
                        Exit Sub
                    End If
                    iColumn = .SelectedCells(0).OwningColumn.Index
                    gridRows = .Rows
                    dgvRow = gridRows(iRow)
                    gridRows.Remove(dgvRow)
                    ' Removing and then reinserting at iRow - 1 swaps the row with the one above.
                    ' For example, row 3 becomes row 2.
                    gridRows.Insert(iRow - 1, dgvRow)
                    .ClearSelection()
                    ' Reselects the same column on the moved row, so repeated clicks keep moving
                    ' the same row upward.
                    .Rows(iRow - 1).Cells(iColumn).Selected = True
                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
