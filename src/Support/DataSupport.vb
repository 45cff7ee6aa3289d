Imports DevComponents.DotNetBar.Controls
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.CompilerServices

Namespace Support
Public Class DataTableFactory
    Public Shared Function Create() As DataTable
        Return New DataTable()
    End Function
End Class

Public Class Holder73
    Public Shared Function Invoke(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function
End Class

Public Class InstanceHolder108
    Public Shared Function Invoke(columns As DataColumnCollection, name As String, type As Type) As DataColumn
        Return columns.Add(name, type)
    End Function
End Class

Public Class BoolTypeHandle
    Public Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Boolean).TypeHandle
    End Function
End Class

Public Class RowSource
    Public Shared Function Invoke(table As DataTable) As DataRowCollection
        Return table.Rows
    End Function
End Class

Public Class Holder83
    Public Shared Function Invoke(rows As DataRowCollection, values As Object()) As DataRow
        Return rows.Add(values)
    End Function
End Class

Public Class InstanceHolder054
    Public Shared Function Invoke(rows As DataRowCollection) As Integer
        Return rows.Count
    End Function
End Class

Public Class ColumnCellGetter
    Public Shared Function Invoke(rows As DataRowCollection, index As Integer) As DataRow
        Return rows(index)
    End Function
End Class

Public Class InstanceHolder029
    Public Shared Function Invoke(row As DataRow, name As String) As Object
        Return row(name)
    End Function
End Class

Public Class AccountSlot
    Public Shared Function Execute() As DataSet
        Return New DataSet()
    End Function
End Class

Public Class InstanceHolder103
    Public Shared Function Invoke(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function
End Class

Public Class Holder38
    Public Shared Function Invoke(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function
End Class

Public Class Holder192
    Public Shared Function Invoke(table As DataTable) As DataTableReader
        Return table.CreateDataReader()
    End Function
End Class

Public Class ReaderRowsCheck
    Public Shared Function Invoke(reader As DataTableReader) As Boolean
        Return reader.HasRows
    End Function
End Class

Public Class ReaderAdvance
    Public Shared Function Invoke(reader As DataTableReader) As Boolean
        Return reader.Read()
    End Function
End Class

Public Class Holder55
    Public Shared Function Invoke(reader As DataTableReader, name As String) As Object
        Return reader(name)
    End Function
End Class

Public Class RoomGate
    Public Shared Sub Invoke(reader As DataTableReader)
        reader.Close()
    End Sub
End Class

Public Class RoomVault
    Public Shared Function Invoke(connection As SQLiteConnection) As ConnectionState
        Return connection.State
    End Function
End Class

Public Class ConnectionOpener
    Public Shared Sub Invoke(connection As SQLiteConnection)
        connection.Open()
    End Sub
End Class

Public Class ConnectionCloser
    Public Shared Sub Invoke(connection As SQLiteConnection)
        connection.Close()
    End Sub
End Class

Public Class VoucherVault
    Public Shared Sub Invoke(connection As SQLiteConnection)
        connection.Dispose()
    End Sub
End Class

Public Class UtilityVault
    Public Shared Function Execute(connection As SQLiteConnection) As Boolean
        Return connection IsNot Nothing
    End Function
End Class

Public Class CommandFactory
    Public Shared Function Create(sql As String, connection As SQLiteConnection) As SQLiteCommand
        Return New SQLiteCommand(sql, connection)
    End Function
End Class

Public Class ReaderFactory
    Public Shared Function Invoke(command As SQLiteCommand) As SQLiteDataReader
        Return command.ExecuteReader()
    End Function
End Class

Public Class InstanceHolder119
    Public Shared Function Invoke(reader As SQLiteDataReader) As Boolean
        Return reader.Read()
    End Function
End Class

Public Class Holder1122
    Public Shared Function Invoke(reader As SQLiteDataReader) As Boolean
        Return reader.HasRows
    End Function
End Class

Public Class FieldReader
    Public Shared Function Invoke(reader As SQLiteDataReader, name As String) As Object
        Return reader(name)
    End Function
End Class

Public Class PaymentHolder
    Public Shared Sub Invoke(reader As SQLiteDataReader)
        reader.Close()
    End Sub
End Class

Public Class UtilityCache
    Public Shared Function Execute(sql As String, connection As SQLiteConnection) As SQLiteDataAdapter
        Return New SQLiteDataAdapter(sql, connection)
    End Function
End Class

Public Class DepositSlot
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter, table As DataTable)
        adapter.Fill(table)
    End Sub
End Class

Public Class DataSetFiller
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter, data As DataSet)
        adapter.Fill(data)
    End Sub
End Class

Public Class Singleton55
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter)
        adapter.Dispose()
    End Sub
End Class

''' <summary>Disposes what it is given: a command, an adapter or a window.</summary>
Public Class BillingGate
    Public Shared Sub Invoke(value As IDisposable)
        value.Dispose()
    End Sub
End Class

Public Class ControlContainer
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRowCollection
        Return grid.Rows
    End Function
End Class

Public Class InstanceHolder027
    Public Shared Sub Invoke(rows As DataGridViewRowCollection)
        rows.Clear()
    End Sub
End Class

Public Class RowsAdder
    Public Shared Sub Invoke(rows As DataGridViewRowCollection, count As Integer)
        rows.Add(count)
    End Sub
End Class

Public Class ColumnAccessor2
    Public Shared Function Invoke(rows As DataGridViewRowCollection, index As Integer) As DataGridViewRow
        Return rows(index)
    End Function
End Class

Public Class InstanceHolder034
    Public Shared Function Invoke(row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function
End Class

Public Class Singleton39
    Public Shared Function Invoke(cells As DataGridViewCellCollection, index As Integer) As DataGridViewCell
        Return cells(index)
    End Function
End Class

Public Class CellValueGetter
    Public Shared Function Invoke(cell As DataGridViewCell) As Object
        Return cell.Value
    End Function
End Class

Public Class Holder34
    Public Shared Sub Invoke(cell As DataGridViewCell, value As Object)
        cell.Value = value
    End Sub
End Class

''' <summary>A flag field's text as a number; the form maps it to a Boolean.</summary>
Public Class Singleton14
    Public Shared Function Invoke(form As frmMainBill, value As Byte) As Boolean
        Return form.Number2Boolean(value)
    End Function
End Class

Public Class ValueConverter
    Public Shared Function Execute(value As String) As Integer
        Return CInt(value)
    End Function
End Class

Public Class Holder222
    Public Shared Function Execute(value As String, format As String) As String
        Return Strings.Format(Conversion.Val(value), format)
    End Function
End Class

Public Class Holder202
    Public Shared Function Invoke(endValue As Object, startValue As Object) As Object
        Return Operators.SubtractObject(endValue, startValue)
    End Function
End Class

Public Class Holder44
    Public Shared Function Invoke(quantity As Object, price As Object) As Object
        Return Operators.MultiplyObject(quantity, price)
    End Function
End Class

Public Class Holder124
    Public Shared Function Execute() As OpenFileDialog
        Return New OpenFileDialog()
    End Function
End Class

Public Class DialogFilterSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.Filter = value
    End Sub
End Class

Public Class DialogTitleSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.Title = value
    End Sub
End Class

Public Class LedgerVault
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.FileName = value
    End Sub
End Class

Public Class DialogPathSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.InitialDirectory = value
    End Sub
End Class

Public Class DialogCheckedSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As Boolean)
        dialog.CheckFileExists = value
    End Sub
End Class

Public Class Singleton23
    Public Shared Function Invoke(dialog As CommonDialog) As DialogResult
        Return dialog.ShowDialog()
    End Function
End Class

Public Class Holder111
    Public Shared Function Invoke(dialog As FileDialog) As String
        Return dialog.FileName
    End Function
End Class

Public Class DialogResultReader
    Public Shared Function Invoke(form As Form) As DialogResult
        Return form.ShowDialog()
    End Function
End Class

''' <summary>Lets the window finish what is pending after a settings dialog.</summary>
Public Class SettingsFlusher
    Public Shared Sub Execute()
        Application.DoEvents()
    End Sub
End Class

Public Class SingletonHolder136
    Public Shared Sub Execute(ex As Exception)
        ProjectData.SetProjectError(ex)
    End Sub
End Class

Public Class BillingRef
    Public Shared Sub Execute()
        ProjectData.ClearProjectError()
    End Sub
End Class

Public Class InstanceHolder005
    Public Shared Function Invoke(ex As Exception) As String
        Return ex.Message
    End Function
End Class

Public Class MessageBoxService
    Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function
End Class

Public Class Holder28
    Public Shared Sub Invoke(control As Control, value As String)
        control.Text = value
    End Sub
End Class

Public Class Holder67
    Public Shared Sub Invoke(control As Control, value As String)
        control.Text = value
    End Sub
End Class

Public Class InstanceHolder076
    Public Shared Sub Invoke(target As Control, source As Control)
        target.Text = source.Text
    End Sub
End Class
End Namespace
