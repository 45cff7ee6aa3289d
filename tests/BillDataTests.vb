Imports System.Data.SQLite
Imports System.IO
Imports RoomPaymentLite.Support
Imports Xunit

Public Class BillDataTests

    Private Shared Function TempFile(extension As String) As String
        Return Path.Combine(Path.GetTempPath(), "rpl-" & Guid.NewGuid().ToString("N") & extension)
    End Function

    <Fact>
    Public Sub ImportReadsTabSeparatedLinesUpToTheFirstBlankLine()
        ' The lambda builds one line of 14 tab-separated fields named after tag, so line("a")
        ' gives "a0" through "a13", one per grid column added below.
        Dim file As String = TempFile(".txt")
        Dim line = Function(tag As String) String.Join(vbTab, Enumerable.Range(0, 14).Select(Function(c) tag & c))
        ' There is a header line, two data lines, a blank line and then a line after it; the
        ' assertions expect only "a" and "b" to become rows.
        IO.File.WriteAllLines(file, {line("h"), line("a"), line("b"), "", line("z")})
        Try
            Using frm As New frmMainBill()
                ' With the placeholder new row off, Rows.Count counts only imported rows.
                frm.dgvData.AllowUserToAddRows = False
                For c As Integer = 0 To 13
                    frm.dgvData.Columns.Add("c" & c, "c" & c)
                Next
                ' Another program holding the file open for reading does not stop the import.
                Using other As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.Read)
                    ' ImportBillFile is non-public, so CallOn invokes it by reflection while the
                    ' shared-read handle above is still open.
                    CallOn(frm, GetType(frmMainBill), "ImportBillFile", file)
                End Using
                Assert.Equal(2, frm.dgvData.Rows.Count)
                Assert.Equal("a0", frm.dgvData.Rows(0).Cells(0).Value)
                Assert.Equal("b13", frm.dgvData.Rows(1).Cells(13).Value)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SqlHelpersChangeTheDataFileAndFieldHelpersCloseTheConnection()
        Dim file As String = TempFile(".db")
        Try
            Using frm As New frmMainBill()
                ImportContext.OpenDatabase(file)
                Assert.True(frm.DoSQL("CREATE TABLE bill(a TEXT)"))
                ' The value contains an apostrophe and is passed as parameter @p0; the read-back
                ' below expects it unchanged.
                Assert.True(frm.DoSQL("INSERT INTO bill(a) VALUES(@p0)", "r'1"))
                Assert.True(frm.AddField("ALTER TABLE bill ADD COLUMN b INTEGER"))
                ' After AddField the shared connection is expected to be closed again, and the
                ' same holds after UpdateDataField.
                Assert.Equal(ConnectionState.Closed, ImportContext.Connection.State)
                Assert.True(frm.UpdateDataField("UPDATE bill SET b = 5"))
                Assert.Equal(ConnectionState.Closed, ImportContext.Connection.State)
                ' Releases the shared connection before a separate connection reads the file and
                ' the Finally deletes it.
                ImportContext.Connection.Dispose()
            End Using
            ' A fresh connection confirms the changes reached the database file itself.
            Using cn As New SQLiteConnection("Data Source=" & file)
                cn.Open()
                Using cmd As New SQLiteCommand("SELECT a, b FROM bill", cn), reader As SQLiteDataReader = cmd.ExecuteReader()
                    Assert.True(reader.Read())
                    Assert.Equal("r'1", reader.GetString(0))
                    ' SQLite hands back INTEGER values as 64-bit, hence GetInt64 and the 5L
                    ' literal.
                    Assert.Equal(5L, reader.GetInt64(1))
                    ' Exactly one row must exist.
                    Assert.False(reader.Read())
                End Using
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SaveStopsAtARowWithoutADate()
        Using frm As frmMainBill = BillWindow("A", "GUID", "DATE")
            For Each row As DataGridViewRow In frm.dgvData.Rows
                ' Every row gets a date first, so only row 1 lacks one after the next line.
                row.Cells(2).Value = "01/12/2026"
            Next
            frm.dgvData.Rows(1).Cells(2).Value = ""
            ' The save item's OnClick is declared on BaseItem, so it is looked up there; exactly
            ' one modal window with this caption is expected.
            Assert.Equal({"Thông báo"}, DismissedCaptions(Sub() CallOn(frm.ItemSave, GetType(DevComponents.DotNetBar.BaseItem), "OnClick", EventArgs.Empty)))
        End Using
    End Sub

    <Fact>
    Public Sub CheckFlagsMapBothWays()
        Using frm As New frmMainBill()
            Assert.Equal(CTrue, frm.CheckBoxGrid(True))
            Assert.Equal(CFalse, frm.CheckBoxGrid(False))
            ' The numeric mapping runs the other way round: 0 reads as True and 1 as False.
            Assert.True(frm.Number2Boolean(0))
            Assert.False(frm.Number2Boolean(1))
        End Using
    End Sub

End Class
