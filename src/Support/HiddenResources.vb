Namespace Support
''' <summary>
''' The program's hidden strings. They are not decoded here: each read names the table and the
''' offset and stops.
''' </summary>
Public Class StringResourceTable
    Public Shared Function ReadString(offset As Integer) As String
        Throw New NotSupportedException("StringResourceTable: hidden string at offset " & offset & " is not decoded")
    End Function
End Class

''' <summary>
''' The program's hidden numbers. They are not decoded here: each read names the table and the
''' offset and stops.
''' </summary>
Public Class EmbeddedResource
    Public Shared Function ReadInt32(offset As Integer) As Integer
        Throw New NotSupportedException("EmbeddedResource: hidden Int32 at offset " & offset & " is not decoded")
    End Function

    Public Shared Function ReadSingle(offset As Integer) As Single
        Throw New NotSupportedException("EmbeddedResource: hidden Single at offset " & offset & " is not decoded")
    End Function

    Public Shared Function ReadDouble(offset As Integer) As Double
        Throw New NotSupportedException("EmbeddedResource: hidden Double at offset " & offset & " is not decoded")
    End Function
End Class
End Namespace
