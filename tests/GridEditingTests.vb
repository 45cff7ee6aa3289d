Imports System.Reflection
Imports Xunit

''' <summary>
''' Helpers shared by the test classes in every test file: reflection calls, a ready-made bills
''' window and dismissal of modal windows.
''' </summary>
Friend Module Hidden
    ''' <summary>Calls a non-public instance method that owner declares.</summary>
    Function CallOn(target As Object, owner As Type, name As String, ParamArray args As Object()) As Object
        ' The lookup is on owner rather than on the target's runtime type, which reaches members
        ' such as Control.OnClick; an exception thrown inside the method comes out wrapped in a
        ' TargetInvocationException.
        Return owner.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A bills window whose grid has the given column headers and three rows r0, r1, r2.</summary>
    Function BillWindow(ParamArray headers As String()) As frmMainBill
        Dim frm As New frmMainBill()
        ' Reading Handle creates the form's native window without showing it.
        Dim h As IntPtr = frm.Handle
        frm.dgvData.AllowUserToAddRows = False
        For Each header As String In headers
            frm.dgvData.Columns.Add(header, header)
        Next
        For i As Integer = 0 To 2
            ' Each row gets "r" and its index in column 0 and "x" and its index in column 1; any
            ' further columns stay empty.
            frm.dgvData.Rows.Add("r" & i, "x" & i)
        Next
        Return frm
    End Function

    ''' <summary>Runs action while a timer closes each modal window that opens, and returns their captions.</summary>
    Function DismissedCaptions(action As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' A WinForms timer ticks on the UI thread, which the modal window's own message loop keeps
        ' pumping, so the handler can close that window while action is still blocked.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot because closing a form changes
                                       ' Application.OpenForms during the loop.
                                       For Each modal As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           captions.Add(modal.Text)
                                           modal.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        ' Captions come in the order the windows were closed; the list is empty when no modal
        ' window opened.
        Return captions
    End Function
End Module

Public Class GridEditingTests

    ''' <summary>
    ''' Raises the button's Click through Control.OnClick, with no need for the window to be shown.
    ''' </summary>
    Private Shared Sub Click(button As Button)
        CallOn(button, GetType(Control), "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub AssertSelected(grid As DataGridView, row As Integer, column As Integer)
        ' Exactly one cell must be selected, at the given position.
        Assert.Equal(1, grid.SelectedCells.Count)
        Assert.Equal(row, grid.SelectedCells(0).RowIndex)
        Assert.Equal(column, grid.SelectedCells(0).ColumnIndex)
    End Sub

    <Fact>
    Public Sub MoveUpMovesTheSelectedRowAndStopsAtTheTop()
        Using frm As frmMainBill = BillWindow("A", "B")
            Dim grid As DataGridView = frm.dgvData
            ' Starting in row 1, column 1 shows whether the selection keeps its column after the
            ' move.
            grid.CurrentCell = grid.Rows(1).Cells(1)
            Click(frm.btnMoveUp)
            Assert.Equal("r1", grid.Rows(0).Cells(0).Value)
            Assert.Equal("r0", grid.Rows(1).Cells(0).Value)
            ' The selection follows the moved row up to index 0 and stays in column 1.
            AssertSelected(grid, 0, 1)
            ' A second click on the top row leaves the order and the selection as they were.
            Click(frm.btnMoveUp)
            Assert.Equal("r1", grid.Rows(0).Cells(0).Value)
            AssertSelected(grid, 0, 1)
        End Using
    End Sub

    <Fact>
    Public Sub MoveDownMovesTheSelectedRowAndStopsAtTheBottom()
        Using frm As frmMainBill = BillWindow("A", "B")
            Dim grid As DataGridView = frm.dgvData
            grid.CurrentCell = grid.Rows(1).Cells(1)
            Click(frm.btnMoveDown)
            Assert.Equal("r2", grid.Rows(1).Cells(0).Value)
            Assert.Equal("r1", grid.Rows(2).Cells(0).Value)
            ' The selection follows r1 down to the last row.
            AssertSelected(grid, 2, 1)
            Click(frm.btnMoveDown)
            Assert.Equal("r1", grid.Rows(2).Cells(0).Value)
            ' A click on the last row neither reorders the rows nor adds one.
            Assert.Equal(3, grid.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub YearBoxTakesOnlyDigitsAndControlKeys()
        Using frm As New frmMainBill()
            For Each key As Char In {"7"c, ChrW(Keys.Back), ChrW(Keys.Enter), ChrW(Keys.Tab), "."c, "a"c}
                Dim e As New KeyPressEventArgs(key)
                CallOn(frm.txtYear, GetType(Control), "OnKeyPress", e)
                ' Handled set to True means the key was rejected; only '.' and 'a' are expected to
                ' be rejected here.
                Assert.Equal(key = "."c OrElse key = "a"c, e.Handled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AmountColumnsFilterKeysOtherColumnsTakeAny()
        Using frm As frmMainBill = BillWindow(COLUMN_PAID_AMOUNT, "NOTE")
            Dim grid As DataGridView = frm.dgvData
            ' Calls the named handler with the grid as sender and returns Handled, so True means
            ' the key was blocked in the current cell.
            Dim press = Function(method As String, key As Char) As Boolean
                            Dim e As New KeyPressEventArgs(key)
                            CallOn(frm, GetType(frmMainBill), method, grid, e)
                            Return e.Handled
                        End Function
            grid.CurrentCell = grid.Rows(0).Cells(0)
            ' In the paid-amount column, digits and '.' pass through ValidateAmountKeyPress and
            ' letters are blocked.
            Assert.False(press("ValidateAmountKeyPress", "7"c))
            Assert.False(press("ValidateAmountKeyPress", "."c))
            Assert.True(press("ValidateAmountKeyPress", "a"c))
            ' FilterKeyPress lets Backspace, Enter and digits through and blocks letters.
            Assert.False(press("FilterKeyPress", ChrW(Keys.Back)))
            Assert.False(press("FilterKeyPress", ChrW(Keys.Enter)))
            Assert.False(press("FilterKeyPress", "7"c))
            Assert.True(press("FilterKeyPress", "a"c))
            ' In the NOTE column neither handler blocks anything.
            grid.CurrentCell = grid.Rows(0).Cells(1)
            Assert.False(press("ValidateAmountKeyPress", "a"c))
            Assert.False(press("FilterKeyPress", "a"c))
        End Using
    End Sub

    <Fact>
    Public Sub CustomCellClickTogglesOnEveryRowAndHeaderClicksChangeNothing()
        Using frm As frmMainBill = BillWindow("A", "Custom")
            Dim grid As DataGridView = frm.dgvData
            ' Rows 3 to 15 bring the grid to 16 rows, each with False in the Custom column.
            For i As Integer = 3 To 15
                grid.Rows.Add("r" & i, False)
            Next
            ' Row 0 held "x0" in the Custom column and is set to False so the toggle has a boolean
            ' to flip.
            grid.Rows(0).Cells(1).Value = False
            ' The click returns the exception the handler raised, or Nothing when it completed.
            Dim click = Function(column As Integer, row As Integer) Record.Exception(
                Sub() CallOn(frm, GetType(frmMainBill), "OnBillGridCellClick", grid, New DataGridViewCellEventArgs(column, row)))
            ' The totals that follow the toggle stop at a hidden read.
            Assert.IsType(Of NotSupportedException)(click(1, 0)?.InnerException)
            ' The toggle happens before the failing totals, so row 0 already reads True.
            Assert.Equal(True, grid.Rows(0).Cells(1).Value)
            ' Column -1 is the row header; the click on row 15 must raise nothing and leave the
            ' cell False.
            Assert.Null(click(-1, 15))
            Assert.Equal(False, grid.Rows(15).Cells(1).Value)
        End Using
    End Sub

End Class
