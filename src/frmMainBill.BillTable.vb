' Builds an in-memory DataTable of bill rows by running a stored SQL query over the connection
' held in the shared ImportContext, and offers a small byte-to-Boolean helper. BuildBillTable sets
' the query text and defines fourteen typed columns. It then reads each result row field by field
' into an object array whose slots line up with those columns. The connection, SQL text, command
' and reader all live on ImportContext, so the text must be set before the command is created. The
' reader must also be closed before another query reuses that context.
Imports DevComponents.DotNetBar
Imports System.Data.SQLite
Imports System.IO
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Function BuildBillTable(Optional ByVal ustrtj_Guanlian As Boolean = False, Optional ByVal aiGongsiID As Long = 0) As DataTable
        Dim counter As Long
        Dim table As DataTable = DataTableFactory.Create()
        ' The query text is stored on the shared context first because the command built further
        ' down reads it from there rather than from a local variable.
        ImportContext.SqlText = StringResourceTable.ReadString(4687)
        Dim columns As DataColumnCollection = DataTableColumnsAccessor.Invoke(table)
        ' Each column is named with a resource string, and the same string is later used as the
        ' field name when reading. Renaming one side alone breaks the lookup.
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4732), TypeFromHandleResolver.Create(StringTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4757), TypeFromHandleResolver.Create(StringTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4770), TypeFromHandleResolver.Create(StringTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4787), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4814), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4837), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        ' This column and the later Boolean one are filled from text that is turned into a byte
        ' and then mapped to a Boolean. They are not read from the reader as Booleans.
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4862), TypeFromHandleResolver.Create(BoolTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4891), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4912), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4929), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4948), TypeFromHandleResolver.Create(BoolTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4971), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4980), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DataColumnAdder.Invoke(columns, StringResourceTable.ReadString(4989), TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        Dim values As Object()
        ' Opens the shared connection only when its state equals a stored value. A connection in
        ' any other state is used as it is, without reopening.
        If CInt(ConnectionStateGetter.Invoke(ImportContext.Connection)) = EmbeddedResource.ReadInt32(2996) Then ConnectionOpener.Invoke(ImportContext.Connection)
        ImportContext.Command = CommandFactory.Create(ImportContext.SqlText, ImportContext.Connection)
        ' The reader depends on the command just created, so these two steps must keep this order.
        ImportContext.Reader = DataReaderFactory.Invoke(ImportContext.Command)
        counter = EmbeddedResource.ReadInt32(3000)
        Try
            Do While DataReaderAdvance.Invoke(ImportContext.Reader)
                ' Rows are added only while the reader reports it has rows. For an empty result
                ' the loop body never runs, and an empty table with all fourteen columns is
                ' returned.
                If DataReaderRowsCheck.Invoke(ImportContext.Reader) Then
                    Dim rows As DataRowCollection = DataTableRowsAccessor.Invoke(table)
                    ' A fresh array is made for every row, sized from a stored value. Each slot
                    ' index below is also a stored value, and each slot must pair with the column
                    ' that has the same field name.
                    values = ObjectArrayFactory.NewArray(EmbeddedResource.ReadInt32(3004))
                    ' Every field first goes through a string conversion, so numeric fields arrive
                    ' as text here even though their columns are typed Double.
                    values(EmbeddedResource.ReadInt32(3008)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4732)))
                    values(EmbeddedResource.ReadInt32(3012)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4757)))
                    values(EmbeddedResource.ReadInt32(3016)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4770)))
                    values(EmbeddedResource.ReadInt32(3020)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4787)))
                    values(EmbeddedResource.ReadInt32(3024)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4814)))
                    values(EmbeddedResource.ReadInt32(3028)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4837)))
                    ' Boolean fields take three steps: field to string, string to byte, then byte
                    ' to Boolean through a converter that is passed this form instance.
                    values(EmbeddedResource.ReadInt32(3032)) = NumberToBooleanConverter.Invoke(Me, TextToByteConverter.Invoke(ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4862)))))
                    values(EmbeddedResource.ReadInt32(3036)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4891)))
                    values(EmbeddedResource.ReadInt32(3040)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4912)))
                    values(EmbeddedResource.ReadInt32(3044)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4929)))
                    values(EmbeddedResource.ReadInt32(3048)) = NumberToBooleanConverter.Invoke(Me, TextToByteConverter.Invoke(ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4948)))))
                    values(EmbeddedResource.ReadInt32(3052)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4971)))
                    values(EmbeddedResource.ReadInt32(3056)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4980)))
                    values(EmbeddedResource.ReadInt32(3060)) = ObjectToStringConverter.Invoke(DataReaderFieldReader.Invoke(ImportContext.Reader, StringResourceTable.ReadString(4989)))
                    DataRowAdder.Invoke(rows, values)
                End If
                counter = counter + EmbeddedResource.ReadInt32(3064)
            Loop
        Finally
            ' These calls sit in Finally, so the reader is closed and the command disposed even
            ' when reading or converting throws. The connection itself is left open on
            ' ImportContext.
            DataReaderCloser.Invoke(ImportContext.Reader)
            ObjectDisposer.Invoke(ImportContext.Command)
        End Try
        Return table
    End Function

    ''' <summary>
    ''' Returns True only when the byte is zero and False for every value from 1 to 255. For
    ''' example, 0 gives True, while 1 or 255 gives False.
    ''' </summary>
    Public Function Number2Boolean(ByVal num As Byte) As Boolean
        If num = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
