Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports System.Data.SQLite
Imports DevExpress.XtraEditors.Controls
Imports System.Threading
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports ActiveReports

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Grid Events"

    'in updated cost
    Private Sub HandleGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellClick
        Try

            ' A click on a column header comes with RowIndex -1, which must not reach Rows(...).
            If e.RowIndex >= ON_COLUMN_HEADER Then

                If IS_CONTRACTED() = True Then

                    'Grid has locked
                    If gridEdit = False Then

                        'Nếu in thêm chỉ số : mở dòng
                        If chkEditData.Checked = True Then

                            dgvData.Rows(e.RowIndex).ReadOnly = False

                            'Nếu khong in them chi so: khóa dòng.
                        Else

                            'check dòng đã in hĩa đơn chưa
                            If IS_PRINTED(e.RowIndex) = 1 Then

                                'Rút thăm thì mới được đổi số tiền.
                                If LabelX1.Text = String.Empty Then

                                    ' The dialog is modal, so frmAmount.cell is written back to
                                    ' the cost cell only after it closes, and only on a printed
                                    ' row.
                                    frmAmount.cell = dgvData.Rows(e.RowIndex).Cells(COST_COLUMN).Value
                                    frmAmount.ShowDialog(Me)
                                    dgvData.Rows(e.RowIndex).Cells(COST_COLUMN).Value = frmAmount.cell

                                End If

                            Else
                                'Chỉ duyệt được những dòng đã contract
                                Dim getcheck As Integer = dgvData.Rows(e.RowIndex).Cells(CONTRACT_CHECK_COLUMN).Value
                                ' Only rows whose contract check is 1 are locked; other rows stay
                                ' editable.
                                If getcheck = 1 Then

                                    'Dòng sẽ mờ đi thành read only.
                                    dgvData.Rows(e.RowIndex).ReadOnly = True
                                End If

                            End If
                        End If

                    End If

                End If

            End If

            ' Totals are recomputed after every click, including header clicks and clicks while
            ' the month is not contracted, so an amount changed in the dialog shows at once.
            CalculateBillAmounts()
        Catch ex As Exception
            Dim compact As DialogResult = MessageBox.Show(ex.Message)
        End Try


    End Sub

    'Kiểm tra có bấm vào option check hay chưa (nếu không duyệt sẽ không cho nhập số)
    Private Sub HandleEditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvData.EditingControlShowing

        ' Columns are matched by header text, so renaming a header turns off its key filtering.
        Dim colName = dgvData.Columns(dgvData.CurrentCellAddress.X).HeaderText

        If colName = COLUMN_CH_END _
            OrElse colName = COLUMN_CH_START _
            OrElse colName = COLUMN_CH_END_AIR _
            OrElse colName = COLUMN_CH_START_AIR _
            OrElse colName = COLUMN_CH_END_DI _
            OrElse colName = COLUMN_CH_START_DI _
            OrElse colName = COLUMN_CH_END_NUOCDA _
            OrElse colName = COLUMN_CH_START_NUOCDA _
            OrElse colName = COLUMN_PAID_AMOUNT _
            Then
            AddHandler e.Control.KeyPress, AddressOf ValidateAmountKeyPress
        End If


    End Sub

    'Chỉ cho nhập số và xóa, xuống hàng, sang trang
    Private Sub FilterKeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvData.KeyPress

        If dgvData.Columns(dgvData.CurrentCellAddress.X).HeaderText = COLUMN_PAID_AMOUNT Then
            ' Each test reads as (Asc(KeyChar) = key) = False, so this block runs for every key
            ' except Down, Tab and Enter.
            If Asc(e.KeyChar) = Keys.Down = False _
                    And Asc(e.KeyChar) = Keys.Tab = False _
                    And Asc(e.KeyChar) = Keys.Enter = False Then
                ' Inside the block only digits and Backspace get through; every other key is swallowed.
                e.Handled = (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso e.KeyChar <> ChrW(Keys.Back)
            End If
        End If

    End Sub


    Private Sub ValidateAmountKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

        Select Case dgvData.Columns(dgvData.CurrentCellAddress.X).HeaderText
            Case COLUMN_FIXED_RENTMONEY, _
                COLUMN_CH_END, _
                COLUMN_CH_START, _
                COLUMN_CH_END_AIR, _
                COLUMN_CH_START_AIR, _
                COLUMN_CH_END_DI, _
                COLUMN_CH_START_DI, _
                COLUMN_CH_END_NUOCDA, _
                COLUMN_CH_START_NUOCDA, _
                COLUMN_PAID_AMOUNT, _
                COLUMN_COST2

                Select Case (e.KeyChar)
                    Case "0" To "9", vbBack, ChrW(Keys.Enter), ChrW(Keys.Tab), ChrW(Keys.Down)
                        e.Handled = False
                    Case "."
                        e.Handled = False
                    Case Else
                        e.Handled = True
                End Select
            ' Case Else sets nothing, so Handled keeps its default False and the bill number
            ' column takes any key.
            Case COLUMN_BILL_NO
                Select Case (e.KeyChar)
                    Case ChrW(Keys.Enter), ChrW(Keys.Tab), ChrW(Keys.Down)
                        e.Handled = False
                    Case Else
                End Select
        End Select

    End Sub

    Private Sub SuppressKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        'Đầu vào bên lõi chữ số đối với ký tự đặc biệt ngoại trừ :
        'VBKEYBACK : chữ xóa.
        Select Case (e.KeyChar)
            ' The period is not listed, so this filter lets no decimal point be typed.
            Case "0" To "9", vbBack, ChrW(Keys.Enter), ChrW(Keys.Tab)
                e.Handled = False
            Case Else
                e.Handled = True
        End Select

    End Sub

#End Region

#Region "Mau in"

    Private Sub LoadRoomBill()
        Try

            'Không cho print ra hóa đơn nếu chưa lock tháng
            If IS_CONTRACTED() = False Then

                Exit Sub
            End If

            'Báo cáo gốc
            _currentBill = New arRentRoomBill

            ' Each call builds a new report, so the map left by the previous report is cleared
            ' first.
            Viewer1.DocumentMap.Nodes.Clear()
            Viewer1.ActiveViewIndex = 0
            Viewer1.Report = _currentBill
            _currentBill.SetParams(cmbMonth.Text, cmbYear.Text)

        Catch ex As Exception
            Dim compact As DialogResult = MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region "Visible Chanded"

    Private Sub Viewer1_VisibleChanged(sender As Object, e As EventArgs) Handles Viewer1.VisibleChanged

    End Sub


#End Region


End Class
