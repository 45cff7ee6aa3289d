' Sets up a printed bill for one room, taking page layout from the main form's print option and
' the room's number and name from a row of the main form's bill grid. At report start the page
' settings are applied, the header fields are blanked, a row position is chosen from the settings
' flags, and the page and copy counters are reset. Each data fetch then advances the page counter
' and compares it with the settings page limit to decide when the report ends. The row position
' field keeps its value between runs of the same report object, so one of its cases depends on
' earlier runs.
Imports DataDynamics.ActiveReports
Imports RoomPaymentLite.Support

Partial Public Class arRentRoomBill
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' The paper kind is set here before the print option is checked, so a print option other
        ' than the two cases keeps this paper kind and the existing margins, orientation and size.
        Dim pageSettings As PageSettings = PageSettingsAccessor.Invoke(Me)
        PaperKindSetter.Invoke(pageSettings, EmbeddedResource.ReadInt32(11588))
        ' The print option is turned into a string and then compared with the numbers 0 and 1, so
        ' VB converts between string and number to match the case.
        Select Case ObjectToStringConverter.Invoke(ApplicationHost.Forms.MainForm.PrintOption)
            Case 0
                LeftMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), SingleConverter.Convert(EmbeddedResource.ReadSingle(11592)))
                RightMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11596))
                TopMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11600))
                BottomMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11604))
                PageOrientationSetter.Invoke(pageSettings, EmbeddedResource.ReadInt32(11608))
                PaperWidthSetter.Invoke(pageSettings, SingleConverter.Convert(EmbeddedResource.ReadSingle(11612)))
                PaperHeightSetter.Invoke(pageSettings, SingleConverter.Convert(EmbeddedResource.ReadSingle(11616)))
            Case 1
                LeftMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), SingleConverter.Convert(EmbeddedResource.ReadSingle(11620)))
                RightMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), EmbeddedResource.ReadSingle(11624))
                TopMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), SingleConverter.Convert(EmbeddedResource.ReadSingle(11628)))
                BottomMarginSetter.Invoke(MarginsAccessor.Invoke(pageSettings), SingleConverter.Convert(EmbeddedResource.ReadSingle(11632)))
                PaperKindSetter.Invoke(pageSettings, EmbeddedResource.ReadInt32(11636))
                PageOrientationSetter.Invoke(PageSettingsAccessor.Invoke(Me), EmbeddedResource.ReadInt32(11640))
                PaperWidthSetter.Invoke(pageSettings, SingleConverter.Convert(EmbeddedResource.ReadSingle(11644)))
                PaperHeightSetter.Invoke(pageSettings, SingleConverter.Convert(EmbeddedResource.ReadSingle(11648)))
        End Select
        ' These header text boxes and labels are set to empty text each time the report starts, so
        ' none of their text carries into the printed bill.
        ReportTextBoxTextSetter.Invoke(Me.txtTitle, "")
        ReportTextBoxTextSetter.Invoke(Me.txtTel, "")
        ReportTextBoxTextSetter.Invoke(Me.txtAddress1, "")
        ReportTextBoxTextSetter.Invoke(Me.txtAddress2, "")
        ReportTextBoxTextSetter.Invoke(Me.txtMuniName, "")
        ReportTextBoxTextSetter.Invoke(Me.txtCode, "")
        ReportLabelTextSetter.Invoke(Me.lbl17, "")
        ReportTextBoxTextSetter.Invoke(Me.txtBegin, "")
        ReportTextBoxTextSetter.Invoke(Me.txtLandDept, "")
        ReportLabelTextSetter.Invoke(Me.lbl21, "")
        ReportLabelTextSetter.Invoke(Me.lbl20, "")
        ' This condition holds only when the settings are active and a reprint but not a
        ' duplicate. It chooses one of two stored values, and the branch runs when the chosen
        ' value is non-zero. The next two checks cover the cases of active with neither flag, and
        ' active with duplicate but not reprint.
        Dim flag As Boolean = CByte(If(Not (Not SettingsState.IsActive OrElse (Not SettingsState.IsReprint OrElse SettingsState.IsDuplicate)), EmbeddedResource.ReadInt32(11656), EmbeddedResource.ReadInt32(11652))) <> 0
        If flag Then
            ' The position starts from the index of the grid's current row plus a stored offset.
            _instanceCount = GridRowIndexGetter.Invoke(GridCurrentRowGetter.Invoke(MainBillGridAccessor.Invoke(ApplicationHost.Forms.MainForm))) + EmbeddedResource.ReadInt32(11660)
        Else
            flag = CByte(If(Not (Not SettingsState.IsActive OrElse SettingsState.IsReprint OrElse SettingsState.IsDuplicate), EmbeddedResource.ReadInt32(11668), EmbeddedResource.ReadInt32(11664))) <> 0
            If flag Then
                ' This adds a stored step to the value left by the previous run, so repeated runs
                ' of one report object move through the grid.
                _instanceCount = _instanceCount + EmbeddedResource.ReadInt32(11672)
            Else
                flag = CByte(If(Not (Not SettingsState.IsActive OrElse SettingsState.IsReprint OrElse Not SettingsState.IsDuplicate), EmbeddedResource.ReadInt32(11680), EmbeddedResource.ReadInt32(11676))) <> 0
                If flag Then
                    ' The position starts from the settings start number plus a stored offset.
                    _instanceCount = SettingsState.StartNumber + EmbeddedResource.ReadInt32(11684)
                End If
            End If
        End If
        ' The row is found by taking a stored offset away from the position; the room number and
        ' name then come from stored column indexes in that one row.
        ReportTextBoxTextSetter.Invoke(Me.txtRoomNumber, ObjectToStringConverter.Invoke(CellValueGetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(MainBillGridAccessor.Invoke(ApplicationHost.Forms.MainForm)), _instanceCount - EmbeddedResource.ReadInt32(11688))), EmbeddedResource.ReadInt32(11692)))))
        ReportTextBoxTextSetter.Invoke(Me.txtName, ObjectToStringConverter.Invoke(CellValueGetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(MainBillGridAccessor.Invoke(ApplicationHost.Forms.MainForm)), _instanceCount - EmbeddedResource.ReadInt32(11696))), EmbeddedResource.ReadInt32(11700)))))
        ' The page and copy counters are reset here, so each run starts from the same values.
        _pageIndex = EmbeddedResource.ReadInt32(11704)
        _copyCount = EmbeddedResource.ReadInt32(11708)
    End Sub

    Private Sub OnFetchData(ByVal sender As Object, ByVal e As ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' Each fetch advances the page counter first, so the first comparison with the page limit
        ' sees the value after the increment.
        _pageIndex = _pageIndex + EmbeddedResource.ReadInt32(11712)
        ' The result of comparing the counter with the page limit, as 1 or 0, is checked against a
        ' stored value. That check chooses which of two stored values sets the end-of-data flag.
        If If(_pageIndex < SettingsState.PageLimit, 1, 0) = EmbeddedResource.ReadInt32(11716) Then
            FetchEofSetter.Invoke(e, EmbeddedResource.ReadInt32(11720) <> 0)
        Else
            FetchEofSetter.Invoke(e, EmbeddedResource.ReadInt32(11724) <> 0)
        End If
    End Sub
End Class
