Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevComponents.DotNetBar
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Public Function GenInvoiceID(ByVal sRow As Integer) As String
        Dim Ag As Integer
        Dim str As String = DepositCache.Invoke(ReceiptSlot.Invoke(Holder212.Invoke(), StringResourceTable.ReadString(8360)), EmbeddedResource.ReadInt32(5636))
        str = Holder11.Invoke(SingletonHolder061.Invoke(StringResourceTable.ReadString(6575), str), EmbeddedResource.ReadInt32(5640))
        Dim tmpStr As String = Holder11.Invoke(ReceiptSlot.Invoke(Holder212.Invoke(), StringResourceTable.ReadString(8360)), EmbeddedResource.ReadInt32(5644))
        tmpStr = Holder11.Invoke(SingletonHolder061.Invoke(StringResourceTable.ReadString(6575), tmpStr), EmbeddedResource.ReadInt32(5648))

        ' CInt throws when this value is non-numeric text or falls outside the Integer range, so
        ' an unusable row value fails the whole call instead of producing a partial number.
        Ag = CInt(Holder91.Invoke(ObjectMath.Invoke(ObjectIndex.Invoke(CellValueGetter.Invoke(Singleton39.Invoke(InstanceHolder034.Invoke(ColumnAccessor2.Invoke(ControlContainer.Invoke(DepositGate.Invoke(Me)), sRow)), EmbeddedResource.ReadInt32(5652)))))))

        ' The result joins tmpStr first, then str, then the text built from Ag.
        Return TextBuilder.Invoke(tmpStr, str, Holder11.Invoke(SingletonHolder061.Invoke(StringResourceTable.ReadString(8377), Holder04.Invoke(Ag)), EmbeddedResource.ReadInt32(5656)))
    End Function

End Class
