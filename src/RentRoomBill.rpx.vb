Imports DataDynamics.ActiveReports
Imports RoomPaymentLite.Support

Partial Public Class arRentRoomBill
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs once per report start. It applies the page layout for the chosen print mode, clears the
    ''' labels and text boxes, then fills the two value boxes from the grid row picked by
    ''' _instanceCount.
    ''' </summary>
    Private Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        Dim pageSettings As PageSettings = PageSettingsAccessor.Invoke(Me)
        Holder115.Invoke(pageSettings, EmbeddedResource.ReadInt32(11588))
        ' Only print options 0 and 1 have a case. Any other value keeps only the setting applied
        ' just above.
        Select Case ToStringConverter.Invoke(ApplicationHost.Forms.MainForm.PrintOption)
            Case 0
                MarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), VoucherBox.Convert(EmbeddedResource.ReadSingle(11592)))
                InstanceHolder078.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11596))
                InstanceHolder129.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11600))
                MarginSetterAlt.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11604))
                InstanceHolder115.Invoke(pageSettings, EmbeddedResource.ReadInt32(11608))
                PageValueSetter.Invoke(pageSettings, VoucherBox.Convert(EmbeddedResource.ReadSingle(11612)))
                Holder70.Invoke(pageSettings, VoucherBox.Convert(EmbeddedResource.ReadSingle(11616)))
            Case 1
                MarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), VoucherBox.Convert(EmbeddedResource.ReadSingle(11620)))
                InstanceHolder078.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11624))
                InstanceHolder129.Invoke(MarginsAccessor.Invoke(pageSettings), VoucherBox.Convert(EmbeddedResource.ReadSingle(11628)))
                MarginSetterAlt.Invoke(MarginsAccessor.Invoke(pageSettings), VoucherBox.Convert(EmbeddedResource.ReadSingle(11632)))
                Holder115.Invoke(pageSettings, EmbeddedResource.ReadInt32(11636))
                InstanceHolder115.Invoke(PageSettingsAccessor.Invoke(Me), EmbeddedResource.ReadInt32(11640))
                PageValueSetter.Invoke(pageSettings, VoucherBox.Convert(EmbeddedResource.ReadSingle(11644)))
                Holder70.Invoke(pageSettings, VoucherBox.Convert(EmbeddedResource.ReadSingle(11648)))
        End Select
        Singleton11.Invoke(Me.txtTitle, "")
        Singleton11.Invoke(Me.txtTel, "")
        Singleton11.Invoke(Me.txtAddress1, "")
        Singleton11.Invoke(Me.txtAddress2, "")
        Singleton11.Invoke(Me.txtMuniName, "")
        Singleton11.Invoke(Me.txtCode, "")
        Holder49.Invoke(Me.lbl17, "")
        Singleton11.Invoke(Me.txtBegin, "")
        Singleton11.Invoke(Me.txtLandDept, "")
        Holder49.Invoke(Me.lbl21, "")
        Holder49.Invoke(Me.lbl20, "")
        ' The stored value is picked by whether IsActive and IsReprint are set and IsDuplicate is
        ' clear. The branch runs when the picked value is nonzero.
        Dim flag As Boolean = CByte(If(Not (Not SettingsState.IsActive OrElse (Not SettingsState.IsReprint OrElse SettingsState.IsDuplicate)), EmbeddedResource.ReadInt32(11656), EmbeddedResource.ReadInt32(11652))) <> 0
        If flag Then
            _instanceCount = AccountCache.Invoke(InstanceHolder124.Invoke(DepositGate.Invoke(ApplicationHost.Forms.MainForm))) + EmbeddedResource.ReadInt32(11660)
        Else
            ' This test covers IsActive set with IsReprint and IsDuplicate both clear.
            flag = CByte(If(Not (Not SettingsState.IsActive OrElse SettingsState.IsReprint OrElse SettingsState.IsDuplicate), EmbeddedResource.ReadInt32(11668), EmbeddedResource.ReadInt32(11664))) <> 0
            If flag Then
                ' This adds to the count left by an earlier report, so calling order across
                ' reports changes the row shown.
                _instanceCount = _instanceCount + EmbeddedResource.ReadInt32(11672)
            Else
                ' This test covers IsActive and IsDuplicate set with IsReprint clear. If no branch
                ' matches, _instanceCount keeps its earlier value.
                flag = CByte(If(Not (Not SettingsState.IsActive OrElse SettingsState.IsReprint OrElse Not SettingsState.IsDuplicate), EmbeddedResource.ReadInt32(11680), EmbeddedResource.ReadInt32(11676))) <> 0
                If flag Then
                    _instanceCount = SettingsState.StartNumber + EmbeddedResource.ReadInt32(11684)
                End If
            End If
        End If
        Singleton11.Invoke(Me.txtRoomNumber, Holder68.Invoke(CellValueGetter.Invoke(Singleton39.Invoke(InstanceHolder034.Invoke(ColumnAccessor2.Invoke(ControlContainer.Invoke(DepositGate.Invoke(ApplicationHost.Forms.MainForm)), _instanceCount - EmbeddedResource.ReadInt32(11688))), EmbeddedResource.ReadInt32(11692)))))
        Singleton11.Invoke(Me.txtName, Holder68.Invoke(CellValueGetter.Invoke(Singleton39.Invoke(InstanceHolder034.Invoke(ColumnAccessor2.Invoke(ControlContainer.Invoke(DepositGate.Invoke(ApplicationHost.Forms.MainForm)), _instanceCount - EmbeddedResource.ReadInt32(11696))), EmbeddedResource.ReadInt32(11700)))))
        ' Both counters are reset at each start because OnFetchData counts from _pageIndex.
        _pageIndex = EmbeddedResource.ReadInt32(11704)
        _copyCount = EmbeddedResource.ReadInt32(11708)
    End Sub

    Private Sub OnFetchData(ByVal sender As Object, ByVal e As ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        _pageIndex = _pageIndex + EmbeddedResource.ReadInt32(11712)
        ' Each fetch advances _pageIndex before the compare, so the limit is checked against the
        ' already-incremented count.
        If If(_pageIndex < SettingsState.PageLimit, 1, 0) = EmbeddedResource.ReadInt32(11716) Then
            WalletBox.Invoke(e, EmbeddedResource.ReadInt32(11720) <> 0)
        Else
            WalletBox.Invoke(e, EmbeddedResource.ReadInt32(11724) <> 0)
        End If
    End Sub
End Class
