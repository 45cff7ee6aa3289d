Imports System.Data.SQLite

''' <summary>
''' Constants, globals and small functions shared by the main window's parts.
''' </summary>
Module M_Variable
    Public Const CTrue As Byte = 1
    Public Const CFalse As Byte = 0
    Public Const CZero As Integer = 0

    ''' <summary>A click on a column header comes with row index -1.</summary>
    Public Const ON_COLUMN_HEADER As Integer = 0
    Public Const COST_COLUMN As Integer = 3
    Public Const CONTRACT_CHECK_COLUMN As Integer = 6

    Public Const COLUMN_CH_START As String = "CH_START"
    Public Const COLUMN_CH_END As String = "CH_END"
    Public Const COLUMN_CH_START_AIR As String = "CH_START_AIR"
    Public Const COLUMN_CH_END_AIR As String = "CH_END_AIR"
    Public Const COLUMN_CH_START_DI As String = "CH_START_DI"
    Public Const COLUMN_CH_END_DI As String = "CH_END_DI"
    Public Const COLUMN_CH_START_NUOCDA As String = "CH_START_NUOCDA"
    Public Const COLUMN_CH_END_NUOCDA As String = "CH_END_NUOCDA"
    Public Const COLUMN_PAID_AMOUNT As String = "PAID_AMOUNT"
    Public Const COLUMN_FIXED_RENTMONEY As String = "FIXED_RENTMONEY"
    Public Const COLUMN_COST2 As String = "COST2"
    Public Const COLUMN_BILL_NO As String = "BILL_NO"

    Public Const STR_MAINBILL_ImportExcelTitle As String = "Import bills"
    Public Const STR_MAINBILL_ExcelSheetFilter As String = "Text (tab separated) (*.txt)|*.txt|All files (*.*)|*.*"
    Public Const STR_MAINBILL_ImportActionFailed As String = "Import failed"
    Public Const STR_MAINBILL_NextControlKey As String = "{TAB}"
    Public Const STR_MAINBILL_IniSection As String = "MainBill"
    Public Const STR_MAINBILL_IniKeyPrintReport As String = "PrintReport"
    Public Const STR_MAINBILL_IniKeyChecked As String = "Checked"
    Public Const STR_MAINBILL_IniKeyPaid As String = "Paid"
    Public Const STR_MAINBILL_IniKeyUnpaid As String = "Unpaid"

    Public Const CAPTION As String = "RoomPaymentLite"
    Public Const MSG43 As String = "Error"

    Public YesNo As DialogResult
    Public gridEdit As Boolean
    Public gblnShowCheckBox As Boolean
    Public gblnShowUpDown As Boolean
    Public gblnShowTextBox As Boolean
    Public gbytVisibleColumns As Byte
    Public gbytBillKind As Byte

    Public strSqlCmd As String
    Public sqlCommand As SQLiteCommand
    Public sqlAdapter As SQLiteDataAdapter
    Public dtTable As DataTable

    ''' <summary>How many columns an imported text file fills: the fourteen of a bill line.</summary>
    Public Class BillSetting
        Public ColumnCount As Integer = 14
    End Class

    Public oBillSetting As New BillSetting

    ''' <summary>Bills are printed only for a locked month; this program has no unlocked months.</summary>
    Public Function IS_CONTRACTED() As Boolean
        Return True
    End Function

    ''' <summary>1 when the bill line's second flag, the printed flag, is ticked; else 0.</summary>
    Public Function IS_PRINTED(ByVal rowIndex As Integer) As Integer
        Return If(CBool(My.Forms.frmMainBill.dgvData.Rows(rowIndex).Cells(10).Value), 1, 0)
    End Function

    Public Function BoolToText(ByVal value As Boolean) As String
        Return If(value, "1", "0")
    End Function

    Public Function fncOpenFileDialog() As OpenFileDialog
        Return New OpenFileDialog
    End Function

    Public Function fncDataTable() As DataTable
        Return New DataTable
    End Function

    Public Function ShowMessageError(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function

    ''' <summary>Clears the status message and shows the time it was cleared.</summary>
    Public Sub SetCaption(ByVal message As DevComponents.DotNetBar.LabelItem, ByVal time As DevComponents.DotNetBar.LabelItem)
        message.Text = String.Empty
        time.Text = DateTime.Now.ToShortTimeString()
    End Sub

    ''' <summary>Adds a bill line to the main window's grid.</summary>
    Public Sub LoadBillGrid(ByVal name As String)
        My.Forms.frmMainBill.dgvData.Rows.Add()
    End Sub

    ''' <summary>Opens the bill data file's connection when one is set and closed.</summary>
    Public Sub KhoiDongSQL(ByVal form As Form)
        If ImportContext.Connection IsNot Nothing AndAlso ImportContext.Connection.State = ConnectionState.Closed Then ImportContext.Connection.Open()
    End Sub

    Public Sub grBangGia(ByVal grid As DataGridView)
        grid.AutoResizeColumns()
    End Sub

    ''' <summary>Signals that a save has finished.</summary>
    Public Sub NhacVoLengNhe()
        Beep()
    End Sub

    ''' <summary>The closing steps: the data file is closed and the program ends.</summary>
    Public Sub frmMain_FormClosing()
        If ImportContext.Connection IsNot Nothing Then ImportContext.Connection.Close()
        End
    End Sub
End Module
