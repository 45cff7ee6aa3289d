Imports System.IO
Imports System.Reflection
Imports Xunit

Public Class OptionsTests

    <Fact>
    Public Sub StatusAndPrintCheckBoxesWriteTheIniFile()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "rpl-" & Guid.NewGuid().ToString("N") & ".ini")
        Try
            Using frm As New frmMainBill()
                ' Points the private _settingsFile field at the temp path, so the handlers write
                ' to a file the test reads and then deletes.
                GetType(frmMainBill).GetField("_settingsFile", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, ini)
                ' A click toggles the box, then its Click handler writes the new state.
                Dim click = Sub(box As CheckBox) CallOn(box, GetType(Control), "OnClick", EventArgs.Empty)
                click(frm.chkApplyPaid)
                click(frm.chkPrintBillReport)
                ' Both boxes are now checked; the section holds Paid as 1 and PrintReport as True,
                ' two different formats.
                Assert.Equal({"[MainBill]", "Paid=1", "PrintReport=True"}, File.ReadAllLines(ini))
                click(frm.chkApplyPaid)
                click(frm.chkPrintBillReport)
                ' Unchecking rewrites the same two keys in place rather than adding lines.
                Assert.Equal({"[MainBill]", "Paid=0", "PrintReport=False"}, File.ReadAllLines(ini))
            End Using
        Finally
            ' The temp file is removed even when an assertion fails.
            File.Delete(ini)
        End Try
    End Sub

End Class
