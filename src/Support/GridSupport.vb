Imports DevComponents.DotNetBar.Controls

Namespace Support
''' <summary>The main window's bills grid.</summary>
Public Class MainBillGridAccessor
    Public Shared Function Invoke(form As frmMainBill) As DataGridViewX
        ' Takes the form as an argument, so it works on any frmMainBill instance. LoadBillGrid and
        ' IS_PRINTED in M_Variable instead always reach the default instance through My.Forms.
        Return form.dgvData
    End Function
End Class

''' <summary>Repaints the main window.</summary>
Public Class FormRefresher
    Public Shared Sub Invoke(form As Form)
        ' Refresh invalidates the form and its child controls and repaints them at once, instead
        ' of waiting for the message loop.
        form.Refresh()
    End Sub
End Class

Public Class GridColumnsAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewColumnCollection
        Return grid.Columns
    End Function
End Class

Public Class GridColumnsClearer
    Public Shared Sub Invoke(columns As DataGridViewColumnCollection)
        ' Removes every column, leaving the grid ready to be rebuilt through ColumnArrayFactory
        ' and GridColumnsAddRangeSetter.
        columns.Clear()
    End Sub
End Class

Public Class GridColumnsAddRangeSetter
    Public Shared Sub Invoke(columns As DataGridViewColumnCollection, range As DataGridViewColumn())
        ' Adds the columns in array order, so a column's array slot becomes the index used by
        ' GridColumnByIndexGetter and GridCellByIndexGetter. Every slot must hold a column,
        ' because ColumnArrayFactory leaves them all Nothing.
        columns.AddRange(range)
    End Sub
End Class

Public Class ColumnArrayFactory
    Public Shared Function NewArray(length As Integer) As DataGridViewColumn()
        ' A VB array is sized by its upper bound, hence length - 1. NewArray(14) gives slots 0 to
        ' 13, each Nothing until filled, and NewArray(0) gives an empty array.
        Return New DataGridViewColumn(length - 1) {}
    End Function
End Class

Public Class GridColumnByIndexGetter
    Public Shared Function Invoke(columns As DataGridViewColumnCollection, index As Integer) As DataGridViewColumn
        ' The index is the position in the collection, unchanged by ColumnDisplayIndexSetter.
        Return columns(index)
    End Function
End Class

Public Class GridAllowUserToAddRowsSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        ' When True, the grid shows an extra new-row placeholder at the bottom, and it counts in
        ' Rows.Count, so 5 bill lines report 6 rows.
        grid.AllowUserToAddRows = value
    End Sub
End Class

Public Class GridAllowUserToDeleteRowsSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.AllowUserToDeleteRows = value
    End Sub
End Class

Public Class GridAllowUserToResizeRowsSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Boolean)
        grid.AllowUserToResizeRows = value
    End Sub
End Class

Public Class GridMultiSelectSetter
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
        ' With FullRowSelect, a click on any cell selects its whole row; GridMultiSelectSetter
        ' decides whether several rows can be selected at once.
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
        ' The grid font applies only to cells whose styles set no font of their own. A font set
        ' through CellStyleFontSetter on DefaultCellStyle or on a column's style wins.
        grid.Font = value
    End Sub
End Class

Public Class FontFactory
    Public Shared Function Create(familyName As String, emSize As Single) As Font
        ' emSize is in points. If the family is not installed, Windows Forms substitutes a default
        ' family instead of failing.
        Return New Font(familyName, emSize)
    End Function
End Class

Public Class GridRowTemplateAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRow
        ' The template's settings apply only to rows added after they are set; rows already in the
        ' grid keep their own.
        Return grid.RowTemplate
    End Function
End Class

Public Class RowHeightSetter
    Public Shared Sub Invoke(row As DataGridViewRow, value As Integer)
        ' A height below the row's MinimumHeight is raised to it, so the larger of the two values
        ' wins, whichever is set first.
        row.Height = value
    End Sub
End Class

Public Class RowMinimumHeightSetter
    Public Shared Sub Invoke(row As DataGridViewRow, value As Integer)
        ' Must be at least 2, or ArgumentOutOfRangeException is raised.
        row.MinimumHeight = value
    End Sub
End Class

Public Class GridColumnHeadersHeightSetter
    Public Shared Sub Invoke(grid As DataGridView, value As Integer)
        ' Takes effect only while ColumnHeadersHeightSizeMode is not AutoSize; in that mode the
        ' grid sizes the header row itself.
        grid.ColumnHeadersHeight = value
    End Sub
End Class

Public Class GridAutoSizeColumnsModeSetter
    Public Shared Sub Invoke(grid As DataGridView, value As DataGridViewAutoSizeColumnsMode)
        ' With any mode other than None, the grid sizes columns whose own AutoSizeMode is NotSet
        ' and overrides widths from ColumnWidthSetter. Fill shares the spare width among those
        ' columns.
        grid.AutoSizeColumnsMode = value
    End Sub
End Class

Public Class GridAlternatingRowsStyleAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        ' Applies to every second row, at indexes 1, 3, 5 and so on, on top of DefaultCellStyle
        ' for those rows only.
        Return grid.AlternatingRowsDefaultCellStyle
    End Function
End Class

Public Class GridColumnHeadersStyleAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        ' Header cells fall back to this style where their own Style leaves a value unset;
        ' HeaderCellAccessor with CellStyleAccessor reaches one header's own style.
        Return grid.ColumnHeadersDefaultCellStyle
    End Function
End Class

Public Class GridCellStyleAccessor
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewCellStyle
        ' The base style of every cell; column styles and the alternating-row style override
        ' single properties on top of it.
        Return grid.DefaultCellStyle
    End Function
End Class

Public Class CellStyleBackColorSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.BackColor = value
    End Sub
End Class

Public Class CellStyleForeColorSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.ForeColor = value
    End Sub
End Class

Public Class CellStyleSelectionBackColorSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Color)
        style.SelectionBackColor = value
    End Sub
End Class

Public Class CellStyleFontSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As Font)
        style.Font = value
    End Sub
End Class

Public Class ControlLightColorFactory
    Public Shared Function Create() As Color
        ' SystemColors follow the user's Windows color settings, so these colors change with the
        ' system theme.
        Return SystemColors.ControlLight
    End Function
End Class

Public Class ControlColorFactory
    Public Shared Function Create() As Color
        Return SystemColors.Control
    End Function
End Class

Public Class ControlTextColorFactory
    Public Shared Function Create() As Color
        Return SystemColors.ControlText
    End Function
End Class

Public Class TextBoxColumnFactory
    Public Shared Function Create() As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn()
    End Function
End Class

Public Class CheckBoxColumnFactory
    Public Shared Function Create() As DataGridViewCheckBoxColumn
        ' A check box cell holds Nothing until it is set or ticked, and a Boolean afterwards.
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

Public Class ButtonXColumnFactory
    Public Shared Function Create() As DataGridViewButtonXColumn
        Return New DataGridViewButtonXColumn()
    End Function
End Class

Public Class ColumnNameSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As String)
        ' Name is the key for Cells(name) and Columns(name); HeaderText is only what the user
        ' sees.
        column.Name = value
    End Sub
End Class

Public Class ColumnHeaderTextSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As String)
        column.HeaderText = value
    End Sub
End Class

Public Class ColumnReadOnlySetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Boolean)
        column.ReadOnly = value
    End Sub
End Class

Public Class ColumnVisibleSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Boolean)
        ' A hidden column keeps its index and its values; only its display changes.
        column.Visible = value
    End Sub
End Class

Public Class ColumnDisplayIndexSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        ' Changes only where the column is shown, and shifts the others to make room. Once the
        ' column is in a grid, the value must be between 0 and Count - 1.
        column.DisplayIndex = value
    End Sub
End Class

Public Class ColumnWidthSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        ' A width below the column's MinimumWidth raises ArgumentOutOfRangeException, so when
        ' lowering both, MinimumWidth goes first.
        column.Width = value
    End Sub
End Class

Public Class ColumnMinimumWidthSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Integer)
        ' Must be at least 2. Raising it above the current Width widens the column to match.
        column.MinimumWidth = value
    End Sub
End Class

Public Class ColumnValueTypeSetter
    Public Shared Sub Invoke(column As DataGridViewColumn, value As Type)
        ' The grid uses ValueType to parse typed text and to apply number formats.
        ' TypeFromHandleResolver with the handle classes at the end of this file supplies String,
        ' Double or Integer.
        column.ValueType = value
    End Sub
End Class

Public Class HeaderCellAccessor
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewColumnHeaderCell
        Return column.HeaderCell
    End Function
End Class

Public Class CellStyleAccessor
    Public Shared Function Invoke(cell As DataGridViewCell) As DataGridViewCellStyle
        ' For a header cell, its Style overrides ColumnHeadersDefaultCellStyle for that one
        ' header.
        Return cell.Style
    End Function
End Class

Public Class ColumnDefaultCellStyleAccessor
    Public Shared Function Invoke(column As DataGridViewColumn) As DataGridViewCellStyle
        Return column.DefaultCellStyle
    End Function
End Class

Public Class CellStyleAlignmentSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As DataGridViewContentAlignment)
        style.Alignment = value
    End Sub
End Class

Public Class CellStyleWrapModeSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As DataGridViewTriState)
        style.WrapMode = value
    End Sub
End Class

Public Class CellStyleFormatSetter
    Public Shared Sub Invoke(style As DataGridViewCellStyle, value As String)
        ' A standard .NET format string, used only when the value is numeric: with en-US settings
        ' "N0" shows 245000 as "245,000", while a String value is shown unchanged.
        style.Format = value
    End Sub
End Class

Public Class DoubleDisplayFormatSetter
    Public Shared Sub Invoke(column As DataGridViewDoubleInputColumn, value As String)
        column.DisplayFormat = value
    End Sub
End Class

Public Class DoubleMinSetter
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

Public Class ButtonColumnUseTextSetter
    Public Shared Sub Invoke(column As DataGridViewButtonColumn, value As Boolean)
        ' The column's Text shows on every button only while this is True; otherwise each button
        ' shows its own cell's Value.
        column.UseColumnTextForButtonValue = value
    End Sub
End Class

Public Class TypeFromHandleResolver
    Public Shared Function Create(handle As RuntimeTypeHandle) As Type
        ' GetTypeFromHandle with StringTypeHandle.GetTypeHandle() gives the same Type as
        ' GetType(String), ready for ColumnValueTypeSetter or DataColumnAdder.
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
