' Builds a multi-page room-bill report from the grid rows, shows it in the viewer and switches to
' the second tab. It also closes the form, replaces the grid's Delete key with other keystrokes,
' and applies the tab alignment chosen in a combo box while saving it to the settings file. Bill
' building sets shared global flags before any report runs.
Imports DevComponents.DotNetBar
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub GenerateRoomBills(sender As Object, e As EventArgs)
        ' With an empty grid no report is built; after the error box the first tab is selected
        ' again.
        If Me.dgvData.RowCount = 0 Then
            Dim result As DialogResult = MessageBox.Show("アクティブビルの再発行はできません。", "再発行エラー", _
                                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.SuperTabControl1.SelectedTab = Me.SuperTabItem1
            Exit Sub
        End If
        ' Renumbers the first column from 1 in grid order, so row 0 shows 1 and row 4 shows 5.
        For i As Integer = 0 To Me.dgvData.Rows.Count - 1
            Me.dgvData.Rows(i).Cells(0).Value = i + 1
        Next
        gblnShowCheckBox = True
        gblnShowUpDown = False : gblnShowTextBox = True : gbytVisibleColumns = 0
        ' At most three columns are counted, so the CByte conversion cannot overflow.
        If Me.dgvData.Columns(EmbeddedResource.ReadInt32(5940)).Visible Then gbytVisibleColumns = CByte(gbytVisibleColumns + 1)
        If Me.dgvData.Columns(EmbeddedResource.ReadInt32(5948)).Visible Then gbytVisibleColumns = CByte(gbytVisibleColumns + 1)
        If Me.dgvData.Columns(EmbeddedResource.ReadInt32(5956)).Visible Then gbytVisibleColumns = CByte(gbytVisibleColumns + 1)
        If Me.chkPrintCopy.Checked = True Then
            _currentBill = New arRentRoomBill
            ' The bill kind is assigned before every Run call that follows, including those inside
            ' the loop.
            gbytBillKind = CByte(EmbeddedResource.ReadInt32(5968))
            _currentBill.Run()
            For i As Integer = 0 To Me.dgvData.RowCount - 1
                Dim objRentRoom As arRentRoomBill = New arRentRoomBill
                objRentRoom.Run()
                ' Each row's first page goes in at index i, so per-row pages come before the
                ' template report's own pages.
                _currentBill.Document.Pages.Insert(i, objRentRoom.Document.Pages(0))
                Me.Viewer1.ReportViewer.Zoom = EmbeddedResource.ReadSingle(5984)
            Next
            Me.Viewer1.Document = _currentBill.Document
        Else
            _currentBill = New arRentRoomBill
            gbytBillKind = CByte(EmbeddedResource.ReadInt32(5992))
            _currentBill.Run()
            For i As Integer = 0 To Me.dgvData.RowCount - 1
                Dim objRentRoom As arRentRoomBill = New arRentRoomBill
                objRentRoom.Run()
                _currentBill.Document.Pages.Insert(i, objRentRoom.Document.Pages(0))
            Next
            ' This pass also inserts from index 0. With two rows the order becomes B0, B1, A0, A1,
            ' then the template's pages, where A is the first pass and B is this pass.
            For i As Integer = 0 To Me.dgvData.RowCount - 1
                Dim objRentRoom As arRentRoomBill = New arRentRoomBill
                gbytBillKind = CByte(EmbeddedResource.ReadInt32(6020))
                objRentRoom.Run()
                _currentBill.Document.Pages.Insert(i, objRentRoom.Document.Pages(0))
            Next
            Me.Viewer1.Document = _currentBill.Document
            Me.Viewer1.ReportViewer.Zoom = EmbeddedResource.ReadSingle(6032)
        End If
        Me.SuperTabControl1.SelectedTab = Me.SuperTabItem2
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvData.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.SuppressKeyPress = True
            ' The key press is suppressed and a keystroke string from the resource table is sent
            ' in its place.
            SendKeys.Send(StringResourceTable.ReadString(7783))
        End If
    End Sub

    Private Sub ApplyTabAlignment(sender As Object, e As EventArgs) Handles cmbTabAlign.SelectedIndexChanged
        ' Each choice writes a value under the same section and key. An index outside 0 to 3, such
        ' as -1, changes nothing.
        Select Case Me.cmbTabAlign.SelectedIndex
            Case 0
                Me.SuperTabControl1.TabAlignment = eTabStripAlignment.Bottom
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(6048)))
                Exit Select
            Case 1
                Me.SuperTabControl1.TabAlignment = eTabStripAlignment.Left
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(6056)))
                Exit Select
            Case 2
                Me.SuperTabControl1.TabAlignment = eTabStripAlignment.Right
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(6064)))
                Exit Select
            Case 3
                Me.SuperTabControl1.TabAlignment = eTabStripAlignment.Top
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(6072)))
                Exit Select
        End Select
    End Sub

End Class
