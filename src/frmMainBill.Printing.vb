' Builds printable rent-room bills from the grid rows, shows them in Viewer1 and exports the shown
' document to PDF. Both build handlers run arRentRoomBill once for the first page and once more
' per further page, then insert page 0 of each extra run into _currentBill's document so one
' document holds every page. SettingsState flags are set before any report runs, and curRowIndex
' is set to each row just before its run. The file also runs parameterized SQLite commands,
' filters key presses, opens help pages and sets up the form on load.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Data.SQLite
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every grid row gets a page in grid order: row 0 comes from _currentBill's own run, and row i
    ''' is inserted at position i. With 3 rows, the first run gives page 0 and the inserts land at 1
    ''' and 2.
    ''' </summary>
    Private Sub CreateBillLines(sender As Object, e As EventArgs) Handles ItemPrintAll.Click
        If dgvData.Rows.Count > 0 Then
            ' The progress form is shown owned by this form and is not closed in this handler.
            My.Forms.frmProcess.Show(Me)
            SettingsState.isADO = True
            SettingsState.isLoaisoR = False
            _currentBill = New arRentRoomBill
            _currentBill.Run()
            Dim rentbill As arRentRoomBill
            ' The loop starts at 1 because row 0's page already comes from _currentBill.
            For i As Integer = 1 To dgvData.RowCount - 1
                rentbill = New arRentRoomBill
                rentbill.Run()
                ' Only the first page of each separate run is kept.
                _currentBill.Document.Pages.Insert(i, rentbill.Document.Pages(0))
                Viewer1.ReportViewer.Zoom = 1.0F
            Next i
            Viewer1.Document = _currentBill.Document
        End If
    End Sub

    ''' <summary>
    ''' Only rows whose column-0 checkbox is ticked produce a page. pageIndex counts the pages
    ''' already placed, so each insert appends. With rows 0 and 2 ticked out of 3, row 0 runs
    ''' _currentBill and pageIndex becomes 1, then row 2 is inserted at 1. If row 0 is unticked,
    ''' _currentBill never runs and the first ticked row goes in at 0.
    ''' </summary>
    Private Sub BuildBillSchedule(sender As Object, e As EventArgs) Handles SuperTabItem2.Click
        Dim checkCell As DataGridViewCheckBoxCell
        Dim pageIndex As Integer
        Dim rentbill As arRentRoomBill
        If dgvData.Rows.Count > 0 Then
            SettingsState.isADO = True
            SettingsState.isLoaisoR = False
            SettingsState.isADOReOrder = True
            checkCell = CType(dgvData.Rows(0).Cells(0), DataGridViewCheckBoxCell)
            pageIndex = 0
            ' A new bill holds the document, so no page of an earlier preview is left in it.
            _currentBill = New arRentRoomBill
            If dgvData.Rows(0).Cells(0).Value = True Then
                SettingsState.curRowIndex = 0
                _currentBill.Run()
                pageIndex = 1
            End If
            For i As Integer = 1 To dgvData.RowCount - 1
                If dgvData.Rows(i).Cells(0).Value = True Then
                    SettingsState.curRowIndex = i
                    rentbill = New arRentRoomBill
                    rentbill.Run()
                    _currentBill.Document.Pages.Insert(pageIndex, rentbill.Document.Pages(0))
                    pageIndex += 1
                End If
            Next i
            ' With no row ticked, the viewer gets the new bill's document without any run.
            Viewer1.Document = _currentBill.Document
        End If
    End Sub

    ''' <summary>
    ''' Exports whatever Viewer1 shows now; the grid only has to hold at least one row.
    ''' </summary>
    Private Sub ExportBillToPdf(sender As Object, e As EventArgs)
        Dim excel As SaveFileDialog
        Dim pdfExport1 As DataDynamics.ActiveReports.Export.Pdf.PdfExport
        If dgvData.RowCount <> 0 Then
            pdfExport1 = New DataDynamics.ActiveReports.Export.Pdf.PdfExport
            excel = New SaveFileDialog
            With excel
                .Filter = " PDF |*.pdf"
                .Title = "Export to PDF"
                .FileName = ""
                ' The dialog opens in the startup folder, and RestoreDirectory resets the working
                ' folder when it closes.
                .InitialDirectory = IniFile.NormalizeFolderPath(Application.StartupPath)
                .RestoreDirectory = True
            End With
            If excel.ShowDialog() = DialogResult.OK Then
                pdfExport1.Export(Viewer1.Document, excel.FileName)
                ' The new PDF is opened with the program the system associates with its extension.
                Dim p = System.Diagnostics.Process.Start(excel.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if the command did not throw. Errors go to a message box and are not
    ''' raised to the caller. The connection is opened if closed and then left open. The values
    ''' are passed as the parameters @p0, @p1, ... in their order.
    ''' </summary>
    Public Function DoSQL(ByVal Sql As String, ByVal ParamArray values() As Object) As Boolean
        ' tran becomes True once ExecuteNonQuery returns, even if it changed zero rows.
        Dim tran As Boolean = False
        Dim cmd As SQLiteCommand = New SQLiteCommand()
        ' The open runs outside the Try, so a failed open is raised to the caller, not shown in a
        ' message box.
        If ImportContext.Connection.State = ConnectionState.Closed Then
            ImportContext.Connection.Open()
        End If
        Try
            cmd.Connection = ImportContext.Connection
            cmd.CommandType = CommandType.Text
            cmd.CommandText = Sql
            For n As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & n, values(n))
            Next
            Dim i As Integer = cmd.ExecuteNonQuery()
            tran = True
        Catch ex As Exception
            MsgBox("Can't execute> " & ex.ToString())
        Finally
            cmd.Dispose()
        End Try
        Return tran
    End Function

    Private Sub RestrictKeyPressToNumbers(sender As Object, e As KeyPressEventArgs) Handles nudValue.KeyPress
        ' Enter (code 13) is swallowed and sent on as Tab. Any other key is blocked when
        ' IniFile.IsInRange returns True.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            e.Handled = IniFile.IsInRange(Asc(e.KeyChar))
        End If
    End Sub

    ''' <summary>
    ''' The about item and the developer label both open the same page in the default browser.
    ''' </summary>
    Private Sub OpenUserGuide(sender As Object, e As EventArgs) Handles itemAbout.Click, lblDeveloper.Click
        Dim p = System.Diagnostics.Process.Start("https://help.example/user-guide")
    End Sub

    Private Sub OpenReleaseNotes(sender As Object, e As EventArgs) Handles lblHtml.Click
        Dim p = System.Diagnostics.Process.Start("https://help.example/release-notes")
    End Sub

    Private Sub OpenSupportPage(sender As Object, e As EventArgs) Handles lblEmail.Click
        Dim p = System.Diagnostics.Process.Start("https://help.example/support")
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeBillGrid()
        KhoiDongSQL(Me)
        FillPeriodItems()
        grBangGia(dgvData)
        itemEdit.Enabled = False
        itemEdit.Enabled = True
        ' The viewer starts with no pages until a bill is built.
        Viewer1.Document.Pages.Clear()
        LoadBillGrid("Bill")
        bindingNavigator1.BindingSource = bindingSource1
    End Sub

    ''' <summary>
    ''' The edit item reuses the open-bill-file handler with the same sender and arguments.
    ''' </summary>
    Private Sub OnRefreshRequested(sender As Object, e As EventArgs) Handles itemEdit.Click
        Me.OpenBillFileClick(sender, e)
    End Sub
End Class
