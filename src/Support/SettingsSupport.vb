Imports DataDynamics.ActiveReports

Namespace Support
Public Class ControlTextGetter
    Public Shared Function GetValue(box As Control) As String
        Return box.Text
    End Function
End Class

Public Class LeadingNumberToIntegerConverter
    Public Shared Function ToInt32(value As String) As Integer
        ' Val reads only the leading number, so "" and "abc" give 0 and "12px" gives 12. CInt then
        ' rounds half to even, so "2.5" gives 2, and a number beyond Integer range raises
        ' OverflowException.
        Return CInt(Conversion.Val(value))
    End Function
End Class

Public Class CheckBoxCheckedGetter
    Public Shared Function IsChecked(box As CheckBox) As Boolean
        Return box.Checked
    End Function
End Class

Public Class CheckBoxCheckedSetter
    Public Shared Sub InvokeInstance(box As CheckBox, value As Boolean)
        box.Checked = value
    End Sub
End Class

Public Class KeyCharGetter
    Public Shared Function Invoke(e As KeyPressEventArgs) As Char
        Return e.KeyChar
    End Function
End Class

Public Class CharCodeConverter
    Public Shared Function Convert(value As Char) As Integer
        ' AscW gives the character's UTF-16 code: "8" is 56 and Backspace is 8, so a KeyPress
        ' filter can compare codes.
        Return Strings.AscW(value)
    End Function
End Class

Public Class KeyPressHandledSetter
    Public Shared Sub Invoke(e As KeyPressEventArgs, value As Boolean)
        ' True drops the typed character before the control receives it.
        e.Handled = value
    End Sub
End Class

Public Class KeyCodeGetter
    Public Shared Function Run(e As KeyEventArgs) As Keys
        Return e.KeyCode
    End Function
End Class

Public Class SuppressKeyPressSetter
    Public Shared Sub Run(e As KeyEventArgs, value As Boolean)
        ' True also marks the key as handled and stops the KeyPress event that would follow, so
        ' Enter adds no character or beep.
        e.SuppressKeyPress = value
    End Sub
End Class

Public Class KeysSender
    Public Shared Sub Apply(keys As String)
        ' Queues keystrokes for the active application; "{TAB}" (STR_MAINBILL_NextControlKey)
        ' moves focus to the next control in tab order.
        SendKeys.Send(keys)
    End Sub
End Class

Public Class PointAssigner
    Public Shared Sub Invoke(ByRef point As Point, x As Integer, y As Integer)
        ' Point is a structure, so only a ByRef parameter lets the new value reach the caller's
        ' variable.
        point = New Point(x, y)
    End Sub
End Class

Public Class SizeFromPointFactory
    Public Shared Function Invoke(point As Point) As Size
        ' X becomes the width and Y the height: Point(300, 200) gives a 300 by 200 Size.
        Return New Size(point)
    End Function
End Class

Public Class ControlSizeSetter
    Public Shared Sub InvokeInstance(control As Control, value As Size)
        control.Size = value
    End Sub
End Class

Public Class ControlLocationSetter
    Public Shared Sub InvokeInstance(control As Control, value As Point)
        control.Location = value
    End Sub
End Class

Public Class ControlBackColorSetter
    Public Shared Sub Apply(control As Control, value As Color)
        control.BackColor = value
    End Sub
End Class

Public Class ZoomSizeModeProvider
    Public Shared Function GetValue() As PictureBoxSizeMode
        ' Zoom scales the image to fit the box while keeping its proportions.
        Return PictureBoxSizeMode.Zoom
    End Function
End Class

Public Class PictureBoxSizeModeSetter
    Public Shared Sub Apply(picture As PictureBox, value As PictureBoxSizeMode)
        picture.SizeMode = value
    End Sub
End Class

Public Class PictureBoxImageSetter
    Public Shared Sub InvokeInstance(picture As PictureBox, value As Image)
        picture.Image = value
    End Sub
End Class

Public Class SettingsPictureShower
    Public Shared Sub InvokeInstance(form As frmSetting, pictureName As String)
        form.ShowPicture(pictureName)
    End Sub
End Class

Public Class ComputerFileSystemAccessor
    Public Shared Function InvokeInstance(computer As Microsoft.VisualBasic.Devices.Computer) As Microsoft.VisualBasic.MyServices.FileSystemProxy
        Return computer.FileSystem
    End Function
End Class

Public Class FileExistsChecker
    Public Shared Function InvokeInstance(fileSystem As Microsoft.VisualBasic.MyServices.FileSystemProxy, fileName As String) As Boolean
        ' Returns False, rather than throwing, for a missing file or for a path that names a
        ' directory.
        Return fileSystem.FileExists(fileName)
    End Function
End Class

Public Class PageSettingsAccessor
    Public Shared Function Invoke(report As ActiveReport) As PageSettings
        Return report.PageSettings
    End Function
End Class

Public Class PaperKindSetter
    Public Shared Sub Invoke(settings As PageSettings, value As Integer)
        ' CType does not check the number against the PaperKind enumeration, so any Integer is
        ' stored as given; PageOrientationSetter works the same way.
        settings.PaperKind = CType(value, System.Drawing.Printing.PaperKind)
    End Sub
End Class

Public Class PageOrientationSetter
    Public Shared Sub Invoke(settings As PageSettings, value As Integer)
        settings.Orientation = CType(value, PageOrientation)
    End Sub
End Class

Public Class PaperWidthSetter
    Public Shared Sub Invoke(settings As PageSettings, value As Single)
        settings.PaperWidth = value
    End Sub
End Class

Public Class PaperHeightSetter
    Public Shared Sub Invoke(settings As PageSettings, value As Single)
        settings.PaperHeight = value
    End Sub
End Class

Public Class SingleConverter
    Public Shared Function Convert(value As Single) As Single
        ' The value is already a Single, so it comes back unchanged.
        Return CSng(value)
    End Function
End Class

Public Class MarginsAccessor
    Public Shared Function Invoke(settings As PageSettings) As Margins
        Return settings.Margins
    End Function
End Class

Public Class LeftMarginSetter
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Left = value
    End Sub
End Class

Public Class RightMarginSetter
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Right = value
    End Sub
End Class

Public Class TopMarginSetter
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Top = value
    End Sub
End Class

Public Class BottomMarginSetter
    Public Shared Sub Invoke(margins As Margins, value As Single)
        margins.Bottom = value
    End Sub
End Class

Public Class ReportTextBoxTextSetter
    Public Shared Sub Invoke(box As DataDynamics.ActiveReports.TextBox, value As String)
        box.Text = value
    End Sub
End Class

Public Class ReportLabelTextSetter
    Public Shared Sub Invoke(label As DataDynamics.ActiveReports.Label, value As String)
        label.Text = value
    End Sub
End Class

Public Class FetchEofSetter
    Public Shared Sub Invoke(e As ActiveReport.FetchEventArgs, value As Boolean)
        ' In the report's FetchData event, True tells the report there are no more records; False
        ' makes it raise the event again for another record.
        e.EOF = value
    End Sub
End Class

Public Class GridCurrentRowGetter
    Public Shared Function Invoke(grid As DataGridView) As DataGridViewRow
        ' Returns Nothing when the grid has no current cell, and GridRowIndexGetter would then
        ' raise NullReferenceException.
        Return grid.CurrentRow
    End Function
End Class

Public Class GridRowIndexGetter
    Public Shared Function Invoke(row As DataGridViewRow) As Integer
        ' Gives -1 for a row not in a grid, such as the template from GridRowTemplateAccessor;
        ' M_Variable notes that header clicks also come with row index -1.
        Return row.Index
    End Function
End Class
End Namespace
