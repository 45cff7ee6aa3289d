Imports DataDynamics.ActiveReports

Namespace Support
Public Class Singleton10
    Public Shared Function GetValue(box As Control) As String
        Return box.Text
    End Function
End Class

Public Class InstanceHolder067
    Public Shared Function ToInt32(value As String) As Integer
        Return CInt(Conversion.Val(value))
    End Function
End Class

Public Class BoolFormatter
    Public Shared Function Format(value As String) As String
        Return Strings.Trim(value)
    End Function
End Class

Public Class InstanceHolder147
    Public Shared Function IsChecked(box As CheckBox) As Boolean
        Return box.Checked
    End Function
End Class

Public Class CheckedHolder
    Public Shared Sub InvokeInstance(box As CheckBox, value As Boolean)
        box.Checked = value
    End Sub
End Class

Public Class InstanceHolder132
    Public Shared Function Invoke(e As KeyPressEventArgs) As Char
        Return e.KeyChar
    End Function
End Class

Public Class CharConverter
    Public Shared Function Convert(value As Char) As Integer
        Return Strings.AscW(value)
    End Function
End Class

Public Class InstanceHolder042
    Public Shared Sub Invoke(e As KeyPressEventArgs, value As Boolean)
        e.Handled = value
    End Sub
End Class

Public Class TenantSlot
    Public Shared Function Run(e As KeyEventArgs) As Keys
        Return e.KeyCode
    End Function
End Class

Public Class Holder96
    Public Shared Sub Run(e As KeyEventArgs, value As Boolean)
        e.SuppressKeyPress = value
    End Sub
End Class

Public Class SingletonHolder084
    Public Shared Sub Apply(keys As String)
        SendKeys.Send(keys)
    End Sub
End Class

Public Class PointHolder
    Public Shared Sub Invoke(ByRef point As Point, x As Integer, y As Integer)
        point = New Point(x, y)
    End Sub
End Class

Public Class SizeHolder
    Public Shared Function Invoke(point As Point) As Size
        Return New Size(point)
    End Function
End Class

Public Class ControlSize
    Public Shared Sub InvokeInstance(control As Control, value As Size)
        control.Size = value
    End Sub
End Class

Public Class ControlLocation
    Public Shared Sub InvokeInstance(control As Control, value As Point)
        control.Location = value
    End Sub
End Class

Public Class AccountVault
    Public Shared Function GetValue() As Color
        Return SystemColors.Control
    End Function
End Class

Public Class InstanceHolder070
    Public Shared Sub Apply(control As Control, value As Color)
        control.BackColor = value
    End Sub
End Class

Public Class Holder262
    Public Shared Function GetValue() As Color
        Return SystemColors.ControlText
    End Function
End Class

Public Class PictureBoxSettingValue
    Public Shared Function GetValue() As PictureBoxSizeMode
        Return PictureBoxSizeMode.Zoom
    End Function
End Class

Public Class PictureBoxSetting
    Public Shared Sub Apply(picture As PictureBox, value As PictureBoxSizeMode)
        picture.SizeMode = value
    End Sub
End Class

Public Class ImageHolder
    Public Shared Sub InvokeInstance(picture As PictureBox, value As Image)
        picture.Image = value
    End Sub
End Class

Public Class InstanceHolder040
    Public Shared Sub InvokeInstance(form As frmSetting, pictureName As String)
        form.ShowPicture(pictureName)
    End Sub
End Class

Public Class Holder75
    Public Shared Function InvokeInstance(computer As Microsoft.VisualBasic.Devices.Computer) As Microsoft.VisualBasic.MyServices.FileSystemProxy
        Return computer.FileSystem
    End Function
End Class

Public Class ReceiptBox
    Public Shared Function InvokeInstance(fileSystem As Microsoft.VisualBasic.MyServices.FileSystemProxy, fileName As String) As Boolean
        Return fileSystem.FileExists(fileName)
    End Function
End Class

Public Class PageSettingsAccessor
    Public Shared Function Invoke(report As ActiveReport) As PageSettings
        Return report.PageSettings
    End Function
End Class

Public Class Holder115
    Public Shared Sub Invoke(settings As PageSettings, value As Integer)
        settings.PaperKind = CType(value, System.Drawing.Printing.PaperKind)
    End Sub
End Class

Public Class InstanceHolder115
    Public Shared Sub Invoke(settings As PageSettings, value As Integer)
        settings.Orientation = CType(value, PageOrientation)
    End Sub
End Class

Public Class PageValueSetter
    Public Shared Sub Invoke(settings As PageSettings, value As Single)
        settings.PaperWidth = value
    End Sub
End Class

Public Class Holder70
    Public Shared Sub Invoke(settings As PageSettings, value As Single)
        settings.PaperHeight = value
    End Sub
End Class

Public Class VoucherBox
    Public Shared Function Convert(value As Single) As Single
        Return CSng(value)
    End Function
End Class

Public Class MarginsAccessor
    Public Shared Function Invoke(settings As PageSettings) As Margins
        Return settings.Margins
    End Function
End Class

Public Class MarginSetter
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Left = value
    End Sub
End Class

Public Class InstanceHolder078
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Right = value
    End Sub
End Class

Public Class InstanceHolder129
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Top = value
    End Sub
End Class

Public Class MarginSetterAlt
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Bottom = value
    End Sub
End Class

Public Class Singleton11
    Public Shared Sub Invoke(box As DataDynamics.ActiveReports.TextBox, value As String)
        box.Text = value
    End Sub
End Class

Public Class Holder49
    Public Shared Sub Invoke(label As DataDynamics.ActiveReports.Label, value As String)
        label.Text = value
    End Sub
End Class

Public Class WalletBox
    Public Shared Sub Invoke(e As ActiveReport.FetchEventArgs, value As Boolean)
        e.EOF = value
    End Sub
End Class

Public Class InstanceHolder124
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRow
        Return grid.CurrentRow
    End Function
End Class

Public Class AccountCache
    Public Shared Function Invoke(row As DataGridViewRow) As Integer
        Return row.Index
    End Function
End Class
End Namespace
