Imports RoomPaymentLite.M_BillPrint
Imports RoomPaymentLite.M_EnCrypt
Imports RoomPaymentLite.M_Variable
Imports RoomPaymentLite.RoomPrint
Imports System.Data.SQLite
Imports System.IO
Imports RoomPaymentLite.M_ExportToExel
Imports RoomPaymentLite.Support


Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on ItemSave.Click and also from the shortcut key handler in HandleShortcutKeys. It
    ''' checks the rows first, then asks for a file, then rebuilds that file from the grid.
    ''' </summary>
    Private Sub ExportBillToSqlite(sender As Object, e As EventArgs) Handles ItemSave.Click

        If dgvData.RowCount < 1 Then
            MessageBox.Show("Hiện không có tờ hóa đơn nào để lưu", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            SetCaption(LabelItem1, LabelItem2)
            Exit Sub
        End If

        Dim oIndex As Integer
        For oIndex = 0 To dgvData.RowCount - 1
            ' Both cell 1 and cell 2 must hold a value. In VB a Nothing cell 1 compares equal to
            ' "", so it fails as well. The message counts from one, so a bad row at index 2 is
            ' reported as invoice 3.
            If dgvData.Rows(oIndex).Cells(1).Value = "" Or (IsNothing(dgvData.Rows(oIndex).Cells(2).Value) OrElse (dgvData.Rows(oIndex).Cells(2).Value = "" Or IsNothing(dgvData.Rows(oIndex).Cells(2).Value))) Then
                MessageBox.Show("Hóa đơn thứ " & oIndex + 1 & " không ngày hoặc không có GUID", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next


        Dim dialog = New SaveFileDialog


        With dialog
            .Filter = "hóa đơn data (*.dbs)|*.dbs|Tất cả (*.*)|*.*"
            .Title = ""
            .DefaultExt = ""
            .InitialDirectory = Path.GetDirectoryName(Application.ExecutablePath)
            .OverwritePrompt = True
        End With

        ' Cancelling the dialog skips the whole export.
        If dialog.ShowDialog() = DialogResult.OK Then
            Try
                ' The shared connection is closed and disposed first, so it does not keep the
                ' target file open while the file is deleted and recreated.
                If IsNothing(ImportContext.Connection) = False Then
                    ImportContext.Connection.Close()
                    ImportContext.Connection.Dispose()
                End If

                If File.Exists(dialog.FileName) Then
                    ' Pending finalizers run before the delete, so any connection objects that
                    ' were dropped but not yet finalized can release their handles on the file.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    File.Delete(dialog.FileName)
                End If

                ' This creates a new, empty database file, so the following commands start from
                ' nothing rather than adding to old data.
                SQLiteConnection.CreateFile(dialog.FileName)

                Dim sSql As String = String.Empty
                sSql = sSql & ""
                sSql = sSql & ""
                sSql = sSql & ""
                sSql = sSql & ""
                sSql = sSql & ""

                ' Each command batch gets its own connection, and that connection is disposed
                ' before ImportContext opens the same file.
                Using oConn As New SQLiteConnection("" & dialog.FileName & "")
                    oConn.Open()
                    Using oCmd As New SQLiteCommand(sSql, oConn)
                        oCmd.ExecuteNonQuery()
                    End Using
                End Using

                sSql = String.Empty
                sSql = sSql & ""
                sSql = sSql & ""
                sSql = sSql & ""

                Using oConn As New SQLiteConnection("" & dialog.FileName & "")
                    oConn.Open()
                    Using oCmd As New SQLiteCommand(sSql, oConn)
                        oCmd.ExecuteNonQuery()
                    End Using
                End Using

                ImportContext.OpenDatabase(dialog.FileName)

                For oRow As Integer = 0 To dgvData.RowCount - 1
                    ImportContext.sQuery = "" & "@p0" & "" & "" &
                        "@p1" & "" & "" &
                        "@p2" & "" & "" &
                        "@p3" & "" & "" &
                        "@p4" & "" & "" &
                        "@p5" & "" & "" &
                        "@p6" & "" & "" &
                        "@p7" & "" & "" &
                        "@p8" & "" & "" &
                        "@p9" & "" & "" &
                        "@p10" & "" & "" &
                        "@p11" & "" & "" &
                        "@p12" & "" & "" &
                        "@p13" & "" & ""
                    ' Cells 0 to 13 bind to @p0 to @p13 in order. Cells 6 and 10 pass through
                    ' CBool and then BoolToText, so a value that CBool cannot convert throws and
                    ' lands in the Catch.
                    DoSQL(ImportContext.sQuery, dgvData.Rows(oRow).Cells(0).Value,
                        dgvData.Rows(oRow).Cells(1).Value,
                        dgvData.Rows(oRow).Cells(2).Value,
                        dgvData.Rows(oRow).Cells(3).Value,
                        dgvData.Rows(oRow).Cells(4).Value,
                        dgvData.Rows(oRow).Cells(5).Value,
                        BoolToText(CBool(dgvData.Rows(oRow).Cells(6).Value)),
                        dgvData.Rows(oRow).Cells(7).Value,
                        dgvData.Rows(oRow).Cells(8).Value,
                        dgvData.Rows(oRow).Cells(9).Value,
                        BoolToText(CBool(dgvData.Rows(oRow).Cells(10).Value)),
                        dgvData.Rows(oRow).Cells(11).Value,
                        dgvData.Rows(oRow).Cells(12).Value,
                        dgvData.Rows(oRow).Cells(13).Value)

                    ' The query is replaced after every row. The loop always runs at least once,
                    ' because the grid was checked for rows above, so this two-parameter query is
                    ' the one used after the loop.
                    ImportContext.sQuery = "" & "@p0" & "" & "@p1" & ""
                Next

                ' This runs once, after all rows, with the search text and the numeric value.
                DoSQL(ImportContext.sQuery, cboTimKiem.Text, nudValue.Value)

                txtFileName.Text = dialog.FileName

                frmFinish.ShowDialog()

                NhacVoLengNhe()
            Catch ex As Exception
                ' Any file, SQL or conversion error stops the export at that step and shows its
                ' message.
                MessageBox.Show(ex.Message, "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Runs after a cancel, a success or an error, but not after the row-validation exit.
        SetCaption(LabelItem1, LabelItem2)

    End Sub

End Class
