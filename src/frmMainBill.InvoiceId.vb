' Builds an invoice identifier for one row of the main bill grid from two slices of the current
' time and a number read from that row's cell.
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevComponents.DotNetBar
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Public Function GenInvoiceID(ByVal sRow As Integer) As String
        Dim Ag As Integer
        ' Each time slice formats the clock with the same resource format, keeps a left or right
        ' part, then prefixes a resource string and keeps a fixed count of rightmost characters.
        Dim str As String = LeftTextTaker.Invoke(ValueTextFormatter.Invoke(CurrentTimeGetter.Invoke(), StringResourceTable.ReadString(8360)), EmbeddedResource.ReadInt32(5636))
        str = RightTextTaker.Invoke(TwoStringConcatenator.Invoke(StringResourceTable.ReadString(6575), str), EmbeddedResource.ReadInt32(5640))
        Dim tmpStr As String = RightTextTaker.Invoke(ValueTextFormatter.Invoke(CurrentTimeGetter.Invoke(), StringResourceTable.ReadString(8360)), EmbeddedResource.ReadInt32(5644))
        tmpStr = RightTextTaker.Invoke(TwoStringConcatenator.Invoke(StringResourceTable.ReadString(6575), tmpStr), EmbeddedResource.ReadInt32(5648))

        ' sRow indexes the grid's rows; the leading numeric text of the chosen cell is parsed,
        ' rounded and converted to Integer.
        Ag = CInt(NumberRounder.Invoke(LeadingNumberParser.Invoke(ObjectToStringConverter.Invoke(CellValueGetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), sRow)), EmbeddedResource.ReadInt32(5652)))))))

        ' The result puts the right time slice first, then the left slice, then the row number cut
        ' to a set width the same way.
        Return ThreeStringConcatenator.Invoke(tmpStr, str, RightTextTaker.Invoke(TwoStringConcatenator.Invoke(StringResourceTable.ReadString(8377), IntegerToStringConverter.Invoke(Ag)), EmbeddedResource.ReadInt32(5656)))
    End Function

End Class
