Imports DevComponents.DotNetBar.Controls

Namespace Support
''' <summary>The main window's bills grid.</summary>
Public Class DepositGate
    Public Shared Function Invoke(form As frmMainBill) As DataGridViewX
        Return form.dgvData
    End Function
End Class

''' <summary>Repaints the main window.</summary>
Public Class InvoiceVault
    Public Shared Sub Invoke(form As Form)
        form.Refresh()
    End Sub
End Class

Public Class InstanceHolder006
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewColumnCollection
        Return grid.Columns
    End Function
End Class

Public Class GridColumnsClearer
    Public Shared Sub Invoke(columns As DataGridViewColumnCollection)
        columns.Clear()
    End Sub
End Class

Public Class GridColumnsAddRangeSetter
    Public Shared Sub Invoke(columns As DataGridViewColumnCollection, range As DataGridViewColumn())
        columns.AddRange(range)
    End Sub
End Class

Public Class ColumnArrayFactory
    Public Shared Function NewArray(length As Integer) As DataGridViewColumn()
        Return New DataGridViewColumn(length - 1) {}
    End Function
End Class

Public Class Holder114
    Public Shared Function Invoke(columns As DataGridViewColumnCollection, index As Integer) As DataGridViewColumn
        Return columns(index)
    End Function
End Class

Public Class InstanceHolder141
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.AllowUserToAddRows = value
    End Sub
End Class

Public Class LeaseGate
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.AllowUserToDeleteRows = value
    End Sub
End Class

Public Class Holder56
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.AllowUserToResizeRows = value
    End Sub
End Class

Public Class InstanceHolder092
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.MultiSelect = value
    End Sub
End Class

Public Class GridColumnHeadersVisibleSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.ColumnHeadersVisible = value
    End Sub
End Class

Public Class GridSelectionModeSetter
    Public Shared Sub Invoke(grid As DataGridView, value As DataGridViewSelectionMode)
        grid.SelectionMode = value
    End Sub
End Class

Public Class GridRowHeadersVisibleSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.RowHeadersVisible = value
    End Sub
End Class

Public Class GridFontSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Font)
        grid.Font = value
    End Sub
End Class

Public Class OccupancyBox
    Public Shared Function Create(familyName As String, emSize As Single) As Font
        Return New Font(familyName, emSize)
    End Function
End Class

Public Class Singleton51
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRow
        Return grid.RowTemplate
    End Function
End Class

Public Class InstanceHolder122
    Public Shared Sub Invoke(row As DataGridViewRow, value As Integer)
        row.Height = value
    End Sub
End Class

Public Class Holder121
    Public Shared Sub Invoke(row As DataGridViewRow, value As Integer)
        row.MinimumHeight = value
    End Sub
End Class

Public Class Holder77
    Public Shared Sub Invoke(grid As DataGridView, value As Integer)
        grid.ColumnHeadersHeight = value
    End Sub
End Class

Public Class Singleton18
    Public Shared Sub Invoke(grid As DataGridView, value As DataGridViewAutoSizeColumnsMode)
        grid.AutoSizeColumnsMode = value
    End Sub
End Class

Public Class Holder88
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        Return grid.AlternatingRowsDefaultCellStyle
    End Function
End Class

Public Class Singleton06
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        Return grid.ColumnHeadersDefaultCellStyle
    End Function
End Class

Public Class GridCellStyleAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        Return grid.DefaultCellStyle
    End Function
End Class

Public Class MeterHolder
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.BackColor = value
    End Sub
End Class

Public Class Singleton04
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.ForeColor = value
    End Sub
End Class

Public Class VoucherSlot
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.SelectionBackColor = value
    End Sub
End Class

Public Class Holder82
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Font)
        style.Font = value
    End Sub
End Class

Public Class PaymentCache
    Public Shared Function Create() As Color
        Return SystemColors.ControlLight
    End Function
End Class

Public Class BillingCache
    Public Shared Function Create() As Color
        Return SystemColors.Control
    End Function
End Class

Public Class AlternateBackColorFactory
    Public Shared Function Create() As Color
        Return SystemColors.ControlText
    End Function
End Class

Public Class WalletSlot
    Public Shared Function Create() As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn()
    End Function
End Class

Public Class CheckBoxColumnFactory
    Public Shared Function Create() As DataGridViewCheckBoxColumn
        Return New DataGridViewCheckBoxColumn()
    End Function
End Class

Public Class DoubleInputColumnFactory
    Public Shared Function Create() As DataGridViewDoubleInputColumn
        Return New DataGridViewDoubleInputColumn()
    End Function
End Class

Public Class IntegerInputColumnFactory
    Public Shared Function Create() As DataGridViewIntegerInputColumn
        Return New DataGridViewIntegerInputColumn()
    End Function
End Class

Public Class SingletonHolder093
    Public Shared Function Create() As DataGridViewButtonXColumn
        Return New DataGridViewButtonXColumn()
    End Function
End Class

Public Class ReservationCache
    Public Shared Sub Invoke(column As DataGridViewColumn, value As String)
        column.Name = value
    End Sub
End Class

Public Class RoomSlot
    Public Shared Sub Invoke(column As DataGridViewColumn, value As String)
        column.HeaderText = value
    End Sub
End Class

Public Class InstanceHolder013
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Boolean)
        column.ReadOnly = value
    End Sub
End Class

Public Class ButtonStateController
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Boolean)
        column.Visible = value
    End Sub
End Class

Public Class PaymentSlot
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        column.DisplayIndex = value
    End Sub
End Class

Public Class ColumnWidthSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        column.Width = value
    End Sub
End Class

Public Class ColumnMinimumWidthSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        column.MinimumWidth = value
    End Sub
End Class

Public Class InstanceHolder057
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Type)
        column.ValueType = value
    End Sub
End Class

Public Class HeaderCellAccessor
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewColumnHeaderCell
        Return column.HeaderCell
    End Function
End Class

Public Class MeterSlot
    Public Shared Function Invoke(cell As DataGridViewCell) As DataGridViewCellStyle
        Return cell.Style
    End Function
End Class

Public Class Holder42
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewCellStyle
        Return column.DefaultCellStyle
    End Function
End Class

Public Class InstanceHolder117
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewCellStyle
        Return column.DefaultCellStyle
    End Function
End Class

Public Class ButtonHeaderCellStyleAccessor
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewCellStyle
        Return column.DefaultCellStyle
    End Function
End Class

Public Class Holder104
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As DataGridViewContentAlignment)
        style.Alignment = value
    End Sub
End Class

Public Class Singleton07
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As DataGridViewTriState)
        style.WrapMode = value
    End Sub
End Class

Public Class CellStyleFormatSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As String)
        style.Format = value
    End Sub
End Class

Public Class Holder79
    Public Shared Sub Invoke(column As DataGridViewDoubleInputColumn, value As String)
        column.DisplayFormat = value
    End Sub
End Class

Public Class DoubleValueSetter
    Public Shared Sub Invoke(column As DataGridViewDoubleInputColumn, value As Double)
        column.MinValue = value
    End Sub
End Class

Public Class DoubleMaxSetter
    Public Shared Sub Invoke(column As DataGridViewDoubleInputColumn, value As Double)
        column.MaxValue = value
    End Sub
End Class

Public Class ButtonColumnTextSetter
    Public Shared Sub Invoke(column As DataGridViewButtonColumn, value As String)
        column.Text = value
    End Sub
End Class

Public Class UtilityBox
    Public Shared Sub Invoke(column As DataGridViewButtonColumn, value As Boolean)
        column.UseColumnTextForButtonValue = value
    End Sub
End Class

Public Class TypeFromHandleResolver
    Public Shared Function Create(handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function
End Class

Public Class StringTypeHandle
    Public Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(String).TypeHandle
    End Function
End Class

Public Class DoubleTypeHandle
    Public Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Double).TypeHandle
    End Function
End Class

Public Class IntegerTypeHandleProvider
    Public Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Integer).TypeHandle
    End Function
End Class
End Namespace
