' Exports the bill grid to a UTF-8 text file and handles the close menu item. Export checks every
' row first, asks for a path, writes the header line and then the filtered data rows joined by a
' resource separator, and then opens the file.
Imports DevExpress.XtraEditors
Imports System.IO
Imports RoomPaymentLite.Support
Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ExportGridToFile(sender As Object, e As EventArgs) Handles itemExportCSV.Click
        If dgvData.RowCount = 0 Then Exit Sub
        For i As Integer = 0 To dgvData.RowCount - 1
            ' Or does not short-circuit, so both sides are always evaluated; the message shows a
            ' one-based row number, so index 0 is reported as row 1.
            If dgvData.Rows(i).Cells(1).Value = "" Or (IsNothing(dgvData.Rows(i).Cells(2).Value) AndAlso (dgvData.Rows(i).Cells(3).Value = "" Or IsNothing(dgvData.Rows(i).Cells(3).Value))) Then
                XtraMessageBox.Show(StringResourceTable.ReadString(7959) & CStr(i + 1) & StringResourceTable.ReadString(7986), StringResourceTable.ReadString(8093), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
        Next
        Dim sfd As New SaveFileDialog()
        With sfd
            .Filter = StringResourceTable.ReadString(8120)
            .Title = StringResourceTable.ReadString(8149)
            .FileName = IniFile.NormalizeFolderPath(StartupPathGetter.Invoke())
            .CheckFileExists = False
        End With
        Dim q = From x In dgvData.Columns.Cast(Of DataGridViewColumn)() Select x.HeaderText
        Dim lines As String() = q.ToArray
        ' Rows are kept only if the cell in the current cell's column is set, so which rows get
        ' exported depends on where the selection sits.
        Dim records = (From x In dgvData.Rows.Cast(Of DataGridViewRow)() Where x.IsNewRow = False AndAlso x.Cells(dgvData.CurrentCell.ColumnIndex).Value IsNot Nothing AndAlso x.Cells(1).Value IsNot Nothing Select x.Cells.Cast(Of DataGridViewCell)().Select(Function(y) CType(y.FormattedValue, String)).ToArray)
        ' Passing True makes the writer emit a byte order mark.
        Dim _encode As New System.Text.UTF8Encoding(True)
        Try
            If sfd.ShowDialog() = DialogResult.OK Then
                Using file = New StreamWriter(sfd.FileName, False, _encode)
                    ' A write error is reported here, yet the file is still closed and then opened
                    ' below.
                    Try
                        file.WriteLine(String.Join(StringResourceTable.ReadString(8192), lines))
                        For Each record In records
                            file.WriteLine(String.Join(StringResourceTable.ReadString(8192), record))
                        Next
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message, StringResourceTable.ReadString(6475), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Using
                Dim frm = System.Diagnostics.Process.Start(sfd.FileName)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, StringResourceTable.ReadString(6475), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ConfirmClose(sender As Object, e As EventArgs) Handles itemClose.Click
        Dim result = My.Forms.frmCloseConfirm.ShowDialog()
        ' The closing routine runs only while FirstTime is set, and the flag is cleared
        ' afterwards, so later clicks only show the dialog.
        If SettingsState.FirstTime Then frmMain_FormClosing()
        SettingsState.FirstTime = False
    End Sub

End Class
