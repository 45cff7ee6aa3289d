Imports System.Reflection
Imports Xunit

Public Class WindowTests

    <Fact>
    Public Sub PreviewTabDisablesTheMoveButtonsAndTheBillsTabEnablesThem()
        Using frm As New frmMainBill()
            ' Index 1 is the preview tab; selecting it must disable both move buttons, and going
            ' back to index 0 re-enables them.
            frm.SuperTabControl1.SelectedTabIndex = 1
            Assert.False(frm.btnMoveUp.Enabled)
            Assert.False(frm.btnMoveDown.Enabled)
            frm.SuperTabControl1.SelectedTabIndex = 0
            Assert.True(frm.btnMoveUp.Enabled)
            Assert.True(frm.btnMoveDown.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PreviewOfTickedRowsKeepsNoPageOfAnEarlierPreview()
        Using frm As New frmMainBill()
            frm.dgvData.AllowUserToAddRows = False
            frm.dgvData.Columns.Add(New DataGridViewCheckBoxColumn())
            frm.dgvData.Rows.Add(False)
            frm.dgvData.Rows.Add(False)
            Dim bill = GetType(frmMainBill).GetField("_currentBill", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Running an empty report yields one page to plant in the form's current bill,
            ' standing for an earlier preview.
            Dim earlier As New DataDynamics.ActiveReports.ActiveReport()
            earlier.Run()
            bill.GetValue(frm).Document.Pages.Add(earlier.Document.Pages(0))
            ' BuildBillSchedule is called as if SuperTabItem2 raised the event; with no row ticked
            ' the viewer must show no pages, so the planted page must be gone.
            CallOn(frm, GetType(frmMainBill), "BuildBillSchedule", frm.SuperTabItem2, EventArgs.Empty)
            Assert.Empty(frm.Viewer1.Document.Pages)
        End Using
    End Sub

    <Fact>
    Public Sub CalculatorWorksOutTheExpression()
        Using frm As New frmCalculator()
            frm.Show()
            frm.txtExpression.Text = "2+3*4"
            frm.btnEquals.PerformClick()
            ' 14 shows that multiplication is applied before addition; left to right would give
            ' 20.
            Assert.Equal("14", frm.txtExpression.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AmountWindowShowsTheCellAndOkStoresTheTypedValue()
        Using frm As New frmAmount()
            ' cell is set before Show so the form's load can put it into the text box.
            frm.cell = "12.5"
            frm.Show()
            Assert.Equal("12.5", frm.txtAmount.Text)
            frm.txtAmount.Text = "7.25"
            frm.btnOK.PerformClick()
            ' After OK, cell holds the typed text as the number 7.25 and the dialog result is OK.
            Assert.Equal(7.25, frm.cell)
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
    End Sub

End Class
