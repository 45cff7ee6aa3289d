Imports DevComponents.DotNetBar.Controls
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.CompilerServices

Namespace Support
Public Class DataTableFactory
    Public Shared Function Create() As DataTable
        Return New DataTable()
    End Function
End Class

Public Class DataTableColumnsAccessor
    ''' <summary>
    ''' Returns the table's own column collection, so columns added through DataColumnAdder appear
    ''' in the table at once. A Nothing table raises NullReferenceException here.
    ''' </summary>
    Public Shared Function Invoke(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function
End Class

Public Class DataColumnAdder
    ''' <summary>
    ''' Add creates the column, appends it after the existing ones and returns it. A name already in
    ''' the collection raises DuplicateNameException. The type can come from TypeFromHandleResolver
    ''' fed with BoolTypeHandle or one of the handle classes in GridSupport.
    ''' </summary>
    Public Shared Function Invoke(columns As DataColumnCollection, name As String, type As Type) As DataColumn
        Return columns.Add(name, type)
    End Function
End Class

Public Class BoolTypeHandle
    Public Shared Function GetTypeHandle() As RuntimeTypeHandle
        ' Gives a handle rather than a Type; TypeFromHandleResolver turns it into the same Type as
        ' GetType(Boolean).
        Return GetType(Boolean).TypeHandle
    End Function
End Class

Public Class DataTableRowsAccessor
    Public Shared Function Invoke(table As DataTable) As DataRowCollection
        Return table.Rows
    End Function
End Class

Public Class DataRowAdder
    ''' <summary>
    ''' Values are matched to columns by position: the first fills column 0, and so on. Fewer values
    ''' than columns leave the rest at their defaults. More values than columns raise
    ''' ArgumentException, and a value that cannot be converted to its column's type makes the add
    ''' fail.
    ''' </summary>
    Public Shared Function Invoke(rows As DataRowCollection, values As Object()) As DataRow
        Return rows.Add(values)
    End Function
End Class

Public Class DataRowCountGetter
    Public Shared Function Invoke(rows As DataRowCollection) As Integer
        ' Rows marked deleted stay in the collection until changes are accepted, so they count
        ' here. The count is the exclusive upper bound for DataRowByIndexGetter: 3 rows give
        ' indexes 0 to 2.
        Return rows.Count
    End Function
End Class

Public Class DataRowByIndexGetter
    Public Shared Function Invoke(rows As DataRowCollection, index As Integer) As DataRow
        ' An index outside 0 to Count - 1 raises IndexOutOfRangeException rather than returning
        ' Nothing.
        Return rows(index)
    End Function
End Class

Public Class DataRowFieldGetter
    Public Shared Function Invoke(row As DataRow, name As String) As Object
        ' Looks the field up by column name. An unknown name raises ArgumentException, and an
        ' empty field comes back as DBNull.Value rather than Nothing, so a caller tests for DBNull
        ' before converting it.
        Return row(name)
    End Function
End Class

Public Class DataSetFactory
    Public Shared Function Execute() As DataSet
        Return New DataSet()
    End Function
End Class

Public Class DataSetTablesAccessor
    Public Shared Function Invoke(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function
End Class

Public Class DataTableByIndexGetter
    Public Shared Function Invoke(tables As DataTableCollection, index As Integer) As DataTable
        ' DataSetFiller puts one table per result set into the set, so index 0 is the query's
        ' first result. An index with no table behind it raises an exception instead of returning
        ' Nothing.
        Return tables(index)
    End Function
End Class

Public Class TableReaderFactory
    Public Shared Function Invoke(table As DataTable) As DataTableReader
        ' The new reader starts before the first row. TableReaderAdvance must return True once
        ' before TableReaderFieldReader can read anything.
        Return table.CreateDataReader()
    End Function
End Class

Public Class TableReaderRowsCheck
    Public Shared Function Invoke(reader As DataTableReader) As Boolean
        ' Tells whether the table has any row at all, without moving the reader.
        Return reader.HasRows
    End Function
End Class

Public Class TableReaderAdvance
    Public Shared Function Invoke(reader As DataTableReader) As Boolean
        ' The first call moves to the first row, and each call returns False once past the last
        ' row, so a While loop on it visits each row once.
        Return reader.Read()
    End Function
End Class

Public Class TableReaderFieldReader
    Public Shared Function Invoke(reader As DataTableReader, name As String) As Object
        ' Reads from the row the reader is on, and is valid only after TableReaderAdvance has
        ' returned True.
        Return reader(name)
    End Function
End Class

Public Class TableReaderCloser
    Public Shared Sub Invoke(reader As DataTableReader)
        reader.Close()
    End Sub
End Class

Public Class ConnectionStateGetter
    Public Shared Function Invoke(connection As SQLiteConnection) As ConnectionState
        ' KhoiDongSQL in M_Variable combines this state test with a Nothing test and opens the
        ' connection only when it is set and Closed.
        Return connection.State
    End Function
End Class

Public Class ConnectionOpener
    Public Shared Sub Invoke(connection As SQLiteConnection)
        ' Opening a connection that is already open raises InvalidOperationException, which is why
        ' the state is checked first.
        connection.Open()
    End Sub
End Class

Public Class ConnectionCloser
    Public Shared Sub Invoke(connection As SQLiteConnection)
        ' Closing a connection that is already closed does nothing, so this can run on every way
        ' out. A closed connection can be opened again.
        connection.Close()
    End Sub
End Class

Public Class ConnectionDisposer
    Public Shared Sub Invoke(connection As SQLiteConnection)
        ' A disposed connection cannot be opened again, unlike one that is only closed.
        connection.Dispose()
    End Sub
End Class

Public Class ConnectionAssignedChecker
    Public Shared Function Execute(connection As SQLiteConnection) As Boolean
        ' Tells only whether a reference is set, not whether the connection is open;
        ' ConnectionStateGetter answers that.
        Return connection IsNot Nothing
    End Function
End Class

Public Class CommandFactory
    Public Shared Function Create(sql As String, connection As SQLiteConnection) As SQLiteCommand
        ' Binds the SQL to the connection without running it, so the connection may still be
        ' closed at this point.
        Return New SQLiteCommand(sql, connection)
    End Function
End Class

Public Class DataReaderFactory
    Public Shared Function Invoke(command As SQLiteCommand) As SQLiteDataReader
        ' Unlike an adapter's Fill, ExecuteReader needs the connection to be open already and
        ' raises InvalidOperationException when it is closed. The reader keeps the connection busy
        ' until DataReaderCloser runs.
        Return command.ExecuteReader()
    End Function
End Class

Public Class DataReaderAdvance
    Public Shared Function Invoke(reader As SQLiteDataReader) As Boolean
        ' The first call moves to the first row, and each call returns False once past the last
        ' one.
        Return reader.Read()
    End Function
End Class

Public Class DataReaderRowsCheck
    Public Shared Function Invoke(reader As SQLiteDataReader) As Boolean
        Return reader.HasRows
    End Function
End Class

Public Class DataReaderFieldReader
    Public Shared Function Invoke(reader As SQLiteDataReader, name As String) As Object
        ' Reads a field of the current row by column name; a SQL NULL comes back as DBNull.Value.
        Return reader(name)
    End Function
End Class

Public Class DataReaderCloser
    Public Shared Sub Invoke(reader As SQLiteDataReader)
        reader.Close()
    End Sub
End Class

Public Class DataAdapterFactory
    Public Shared Function Execute(sql As String, connection As SQLiteConnection) As SQLiteDataAdapter
        ' The adapter keeps the SQL as its select command; nothing runs until DataTableFiller or
        ' DataSetFiller uses it.
        Return New SQLiteDataAdapter(sql, connection)
    End Function
End Class

Public Class DataTableFiller
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter, table As DataTable)
        ' Fill opens a closed connection and closes it again afterwards, but leaves an open one
        ' open. Rows are added to whatever the table already holds, so filling the same table
        ' twice without a primary key doubles its rows.
        adapter.Fill(table)
    End Sub
End Class

Public Class DataSetFiller
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter, data As DataSet)
        ' Each result set of the query becomes one table of the set, read back through
        ' DataSetTablesAccessor and DataTableByIndexGetter.
        adapter.Fill(data)
    End Sub
End Class

Public Class AdapterDisposer
    Public Shared Sub Invoke(adapter As SQLiteDataAdapter)
        adapter.Dispose()
    End Sub
End Class

''' <summary>Disposes what it is given: a command, an adapter or a window.</summary>
Public Class ObjectDisposer
    Public Shared Sub Invoke(value As IDisposable)
        ' A Nothing value raises NullReferenceException. A window shown with ModalFormShower is
        ' only hidden when it closes, not disposed, so this is the call that frees it.
        value.Dispose()
    End Sub
End Class

Public Class GridRowsAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRowCollection
        Return grid.Rows
    End Function
End Class

Public Class GridRowsClearer
    Public Shared Sub Invoke(rows As DataGridViewRowCollection)
        ' Removes every row. When AllowUserToAddRows is True, the grid keeps its empty new-row
        ' placeholder.
        rows.Clear()
    End Sub
End Class

Public Class RowsAdder
    Public Shared Sub Invoke(rows As DataGridViewRowCollection, count As Integer)
        ' Appends count empty rows. A count below 1 raises ArgumentOutOfRangeException, and a grid
        ' that has a DataSource refuses the add with InvalidOperationException.
        rows.Add(count)
    End Sub
End Class

Public Class GridRowByIndexGetter
    Public Shared Function Invoke(rows As DataGridViewRowCollection, index As Integer) As DataGridViewRow
        ' When AllowUserToAddRows is True, the last valid index is the placeholder row, whose
        ' cells hold Nothing. An index out of range raises ArgumentOutOfRangeException.
        Return rows(index)
    End Function
End Class

Public Class GridRowCellsAccessor
    Public Shared Function Invoke(row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function
End Class

Public Class GridCellByIndexGetter
    Public Shared Function Invoke(cells As DataGridViewCellCollection, index As Integer) As DataGridViewCell
        ' The index is the column's position in the Columns collection, not its DisplayIndex.
        ' COST_COLUMN (3) in M_Variable therefore reaches the fourth column added, whatever order
        ' the grid shows.
        Return cells(index)
    End Function
End Class

Public Class CellValueGetter
    Public Shared Function Invoke(cell As DataGridViewCell) As Object
        ' A cell that was never set gives Nothing. IS_PRINTED in M_Variable reads cell 10 this way
        ' and turns Nothing into 0 through CBool.
        Return cell.Value
    End Function
End Class

Public Class CellValueSetter
    Public Shared Sub Invoke(cell As DataGridViewCell, value As Object)
        ' Setting a value from code works even in a read-only column; ReadOnly only stops the
        ' user.
        cell.Value = value
    End Sub
End Class

''' <summary>A flag field's text as a number; the form maps it to a Boolean.</summary>
Public Class NumberToBooleanConverter
    ''' <summary>
    ''' The parameter is a Byte, so text must be converted first. CTrue and CFalse in M_Variable are
    ''' 1 and 0.
    ''' </summary>
    Public Shared Function Invoke(form As frmMainBill, value As Byte) As Boolean
        Return form.Number2Boolean(value)
    End Function
End Class

Public Class TextToIntegerConverter
    Public Shared Function Execute(value As String) As Integer
        ' CInt on text rounds half to even, so "2.5" gives 2 and "3.5" gives 4. Empty or
        ' non-numeric text such as "12a" raises InvalidCastException, unlike
        ' LeadingNumberToIntegerConverter in SettingsSupport.
        Return CInt(value)
    End Function
End Class

Public Class NumericTextFormatter
    Public Shared Function Execute(value As String, format As String) As String
        ' Val reads only the leading number and skips spaces, so "1 200 kWh" becomes 1200 and
        ' "abc" becomes 0. Format then applies the pattern; with a comma group separator, "#,##0"
        ' gives "1,200".
        Return Strings.Format(Conversion.Val(value), format)
    End Function
End Class

Public Class ObjectSubtractor
    Public Shared Function Invoke(endValue As Object, startValue As Object) As Object
        ' Subtraction is late-bound: numeric text becomes Double, so "1250" minus 1180 gives 70.0.
        ' Nothing counts as zero, while DBNull or text that is not a number raises
        ' InvalidCastException.
        Return Operators.SubtractObject(endValue, startValue)
    End Function
End Class

Public Class ObjectMultiplier
    Public Shared Function Invoke(quantity As Object, price As Object) As Object
        ' Follows the same late-bound rules as ObjectSubtractor: the 70 from that example times a
        ' price of 3500 gives 245000.0.
        Return Operators.MultiplyObject(quantity, price)
    End Function
End Class

Public Class OpenFileDialogFactory
    Public Shared Function Execute() As OpenFileDialog
        Return New OpenFileDialog()
    End Function
End Class

Public Class DialogFilterSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        ' The filter is label|pattern pairs joined by "|", and STR_MAINBILL_ExcelSheetFilter holds
        ' two such pairs. An odd number of parts raises ArgumentException.
        dialog.Filter = value
    End Sub
End Class

Public Class DialogTitleSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.Title = value
    End Sub
End Class

Public Class DialogFileNameSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.FileName = value
    End Sub
End Class

Public Class DialogInitialDirectorySetter
    Public Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.InitialDirectory = value
    End Sub
End Class

Public Class DialogCheckFileExistsSetter
    Public Shared Sub Invoke(dialog As FileDialog, value As Boolean)
        ' When True, the dialog itself refuses a typed name of a missing file, so the user can
        ' only end it with an existing file or Cancel.
        dialog.CheckFileExists = value
    End Sub
End Class

Public Class CommonDialogShower
    Public Shared Function Invoke(dialog As CommonDialog) As DialogResult
        ' Blocks until the user closes the dialog. Only DialogResult.OK means a file was picked,
        ' so the result is checked before DialogFileNameGetter is trusted.
        Return dialog.ShowDialog()
    End Function
End Class

Public Class DialogFileNameGetter
    Public Shared Function Invoke(dialog As FileDialog) As String
        Return dialog.FileName
    End Function
End Class

Public Class ModalFormShower
    Public Shared Function Invoke(form As Form) As DialogResult
        ' Blocks until the form closes and returns the DialogResult the form set; closing it with
        ' its close box gives Cancel. The form is hidden, not disposed.
        Return form.ShowDialog()
    End Function
End Class

''' <summary>Lets the window finish what is pending after a settings dialog.</summary>
Public Class PendingEventsProcessor
    Public Shared Sub Execute()
        ' Handlers for queued messages, such as clicks and repaints, run inside this call, so
        ' state they change may differ when it returns.
        Application.DoEvents()
    End Sub
End Class

Public Class ProjectErrorSetter
    Public Shared Sub Execute(ex As Exception)
        ' Makes Err.Number and Err.Description describe ex until ProjectErrorClearer resets them,
        ' so the two calls bracket the handling of one error.
        ProjectData.SetProjectError(ex)
    End Sub
End Class

Public Class ProjectErrorClearer
    Public Shared Sub Execute()
        ProjectData.ClearProjectError()
    End Sub
End Class

Public Class ExceptionMessageGetter
    Public Shared Function Invoke(ex As Exception) As String
        Return ex.Message
    End Function
End Class

Public Class MessageBoxService
    Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        ' Shows the same dialog as ShowMessageError in M_Variable and returns the button pressed.
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function
End Class

Public Class ControlTextSetter
    Public Shared Sub Invoke(control As Control, value As String)
        control.Text = value
    End Sub
End Class

Public Class ControlTextCopier
    Public Shared Sub Invoke(target As Control, source As Control)
        ' Copies the text once; later edits to the source are not followed.
        target.Text = source.Text
    End Sub
End Class
End Namespace
