Imports Microsoft.VisualBasic.CompilerServices

Namespace Support
Public Class ObjectToStringConverter
    Public Shared Function Invoke(value As Object) As String
        Return Conversions.ToString(value)
    End Function
End Class

''' <summary>
''' A string is parsed under the current culture, and text that is not a number throws instead of
''' giving 0; LeadingNumberParser is the lenient choice.
''' </summary>
Public Class ObjectToDoubleConverter
    Public Shared Function Invoke(value As Object) As Double
        Return Conversions.ToDouble(value)
    End Function
End Class

Public Class IntegerToStringConverter
    Public Shared Function Invoke(value As Integer) As String
        Return Conversions.ToString(value)
    End Function
End Class

Public Class ComboBoxSelectedIndexGetter
    Public Shared Function GetValue(list As ComboBox) As Integer
        Return list.SelectedIndex
    End Function
End Class

''' <summary>
''' Reads only the leading number and ignores what follows, always with a period as decimal
''' separator: "12.5 kg" gives 12.5, "abc" gives 0 and "1,5" gives 1.
''' </summary>
Public Class LeadingNumberParser
    Public Shared Function Invoke(value As String) As Double
        Return Conversion.Val(value)
    End Function
End Class

''' <summary>
''' CByte rounds to the nearest whole value, halves to even, and throws when the text is not numeric
''' or lands outside 0 to 255, so "255.4" gives 255 and "256" throws.
''' </summary>
Public Class TextToByteConverter
    Public Shared Function Invoke(value As String) As Byte
        Return CByte(value)
    End Function
End Class

''' <summary>
''' Unlike String.Length, a Nothing string gives 0 here instead of throwing.
''' </summary>
Public Class TextLengthGetter
    Public Shared Function Invoke(value As String) As Integer
        Return Strings.Len(value)
    End Function
End Class

Public Class TextTrimmer
    Public Shared Function Invoke(value As String) As String
        Return Strings.Trim(value)
    End Function
End Class

''' <summary>
''' Positions count from 1, and a start of 0 or less throws; a length running past the end returns
''' the rest, so Mid("ABCDE", 4, 10) gives "DE".
''' </summary>
Public Class MidTextTaker
    Public Shared Function Invoke(value As String, start As Integer, length As Integer) As String
        Return Strings.Mid(value, start, length)
    End Function
End Class

''' <summary>
''' A length longer than the text returns the whole text, and a negative length throws.
''' </summary>
Public Class LeftTextTaker
    Public Shared Function Invoke(value As String, length As Integer) As String
        Return Strings.Left(value, length)
    End Function
End Class

Public Class RightTextTaker
    Public Shared Function Invoke(value As String, length As Integer) As String
        Return Strings.Right(value, length)
    End Function
End Class

Public Class SpaceTextFactory
    Public Shared Function Invoke(length As Integer) As String
        Return Strings.Space(length)
    End Function
End Class

''' <summary>
''' A Nothing argument adds nothing, so Nothing and "A" give "A".
''' </summary>
Public Class TwoStringConcatenator
    Public Shared Function Invoke(first As String, second As String) As String
        Return String.Concat(first, second)
    End Function
End Class

Public Class ThreeStringConcatenator
    Public Shared Function Invoke(first As String, second As String, third As String) As String
        Return String.Concat(first, second, third)
    End Function
End Class

Public Class FourStringConcatenator
    Public Shared Function Invoke(first As String, second As String, third As String, fourth As String) As String
        Return String.Concat(first, second, third, fourth)
    End Function
End Class

Public Class TextReplacer
    Public Shared Function Invoke(value As String, find As String, replacement As String) As String
        Return Strings.Replace(value, find, replacement)
    End Function
End Class

''' <summary>
''' The result begins at start, and the text before it is dropped: "aXbX" with "X" to "-", start 3
''' and count -1 gives "b-". A count of -1 replaces every match.
''' </summary>
Public Class RangedTextReplacer
    Public Shared Function Invoke(value As String, find As String, replacement As String, start As Integer, count As Integer, compare As CompareMethod) As String
        Return Strings.Replace(value, find, replacement, start, count, compare)
    End Function
End Class

''' <summary>
''' Returns the 1-based position of the first match, or 0 when there is none; with
''' CompareMethod.Text, case is ignored.
''' </summary>
Public Class TextPositionFinder
    Public Shared Function Invoke(value As String, find As String, compare As CompareMethod) As Integer
        Return Strings.InStr(value, find, compare)
    End Function
End Class

''' <summary>
''' A limit of -1 splits at every delimiter; otherwise the last element keeps the unsplit remainder.
''' </summary>
Public Class TextSplitter
    Public Shared Function Invoke(value As String, delimiter As String, limit As Integer, compare As CompareMethod) As String()
        Return Strings.Split(value, delimiter, limit, compare)
    End Function
End Class

''' <summary>
''' Gives -1, 0 or 1; Nothing compares equal to an empty string, and textCompare True ignores case.
''' </summary>
Public Class TextComparer
    Public Shared Function Invoke(left As String, right As String, textCompare As Boolean) As Integer
        Return Operators.CompareString(left, right, textCompare)
    End Function
End Class

''' <summary>
''' Indexes an object whose type is known only at run time, with the index arguments in an array;
''' pass NoArgumentNames.Value when no argument is named.
''' </summary>
Public Class LateIndexGetter
    Public Shared Function Invoke(instance As Object, arguments As Object(), argumentNames As String()) As Object
        Return NewLateBinding.LateIndexGet(instance, arguments, argumentNames)
    End Function
End Class

Public Class NoArgumentNames
    Public Shared ReadOnly Property Value As String()
        Get
            Return Nothing
        End Get
    End Property
End Class

''' <summary>
''' Length is the element count, so the upper bound is length - 1 and a length of 0 gives an empty
''' array.
''' </summary>
Public Class ObjectArrayFactory
    Public Shared Function NewArray(length As Integer) As Object()
        Return New Object(length - 1) {}
    End Function
End Class

Public Class StringArrayFactory
    Public Shared Function NewArray(length As Integer) As String()
        Return New String(length - 1) {}
    End Function
End Class

Public Class CurrentTimeGetter
    Public Shared Function Invoke() As Date
        Return DateTime.Now
    End Function
End Class

Public Class ValueTextFormatter
    Public Shared Function Invoke(value As Object, format As String) As String
        Return Strings.Format(value, format)
    End Function

    ''' <summary>
    ''' In VB a Nothing string equals "", so both Nothing and an empty string get the default.
    ''' </summary>
    Public Shared Function ValueOrDefault(value As String, defaultValue As String) As String
        Return If(value = "", defaultValue, value)
    End Function
End Class

''' <summary>
''' Halves go to the nearest even number: 2.5 gives 2 and 3.5 gives 4.
''' </summary>
Public Class NumberRounder
    Public Shared Function Invoke(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class

Public Class StartupPathGetter
    Public Shared Function Invoke() As String
        Return Application.StartupPath
    End Function
End Class

Public Class ProductVersionGetter
    Public Shared Function Invoke() As String
        Return Application.ProductVersion
    End Function
End Class

Public Class FormTextSetter
    Public Shared Sub Apply(form As Form, value As String)
        form.Text = value
    End Sub
End Class

''' <summary>
''' MainForm is the default instance from My.Forms, created on first access if it does not exist
''' yet.
''' </summary>
Public Class MainFormFontSetter
    Public Shared Sub Invoke(value As Font)
        ApplicationHost.Forms.MainForm.Font = value
    End Sub
End Class

Public Class InformationIconImageFactory
    Public Shared Function Invoke() As Image
        Return SystemIcons.Information.ToBitmap()
    End Function
End Class

''' <summary>
''' The file stays locked while the returned image lives, so the caller must dispose it to release
''' the file.
''' </summary>
Public Class ImageFileLoader
    Public Shared Function Invoke(fileName As String) As Image
        Return Image.FromFile(fileName)
    End Function
End Class

''' <summary>
''' Setting -1 clears the selection, and a value outside the list throws.
''' </summary>
Public Class ComboBoxSelectedIndexSetter
    Public Shared Sub SetValue(list As ComboBox, value As Integer)
        list.SelectedIndex = value
    End Sub
End Class

Public Class TabAlignmentSetter
    Public Shared Sub SetAlignment(tabs As DevComponents.DotNetBar.SuperTabControl, value As DevComponents.DotNetBar.eTabStripAlignment)
        tabs.TabAlignment = value
    End Sub
End Class

Public Class ViewerToolStripAccessor
    Public Shared Function Apply(viewer As DataDynamics.ActiveReports.Viewer.Viewer) As ToolStrip
        Return viewer.Toolbar.ToolStrip
    End Function
End Class

Public Class ToolStripVisibleSetter
    Public Shared Sub Apply(strip As ToolStrip, value As Boolean)
        strip.Visible = value
    End Sub
End Class

''' <summary>The closing steps' last call: the finalizer of what was disposed is not needed.</summary>
Public Class FinalizeSuppressor
    Public Shared Sub Invoke(value As Object)
        GC.SuppressFinalize(value)
    End Sub
End Class

''' <summary>
''' The call returns, so code after it still runs before the message loops end.
''' </summary>
Public Class ApplicationExiter
    Public Shared Sub Invoke()
        Application.Exit()
    End Sub
End Class

End Namespace
