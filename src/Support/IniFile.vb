' Wraps the Win32 private profile string calls to read and write INI values, and adds text helpers
' for folder paths, integer range checks, turning an amount string into words, and a load test for
' image files. The procedures share no module-level state, so they can be called in any order.
' AmountToWords calls DigitToText for each digit it spells out. Every bound, flag, length and
' compare mode comes from EmbeddedResource, and every piece of wording comes from
' StringResourceTable, so results depend on those stored entries as much as on the arguments.
Namespace Support
Module IniFile
    ''' <summary>
    ''' The W entry points with Unicode marshaling keep non-ASCII section names, keys and values
    ''' intact.
    ''' </summary>
    ' WritePrivateProfileString and GetPrivateProfileString come from the kernel32 stand-in in stubs/Kernel32.

    ''' <summary>
    ''' Write Profile String with UniCode
    ''' </summary>
    Public Sub WriteIniValue(fileName As String, section As String, key As String, value As String)
        ' Arguments go in the Win32 order: section, key, value, then file path.
        Dim result As Integer = WritePrivateProfileString(section, key, value, fileName)
    End Sub

    ''' <summary>
    ''' Get Profile String with UniCode
    ''' </summary>
    Public Function ReadIniValue(fileName As String, section As String, key As String, defaultValue As String) As String
        Dim length As Long
        ' The API copies into space the caller supplies and never enlarges it, so the buffer is
        ' pre-filled to a stored length; a longer value comes back cut to fit.
        Dim buffer As String = SpaceTextFactory.Invoke(EmbeddedResource.ReadInt32(9772))
        ' The call returns how many characters it copied, and the default value is copied in when
        ' the key or section is missing.
        length = GetPrivateProfileString(section, key, defaultValue, buffer, TextLengthGetter.Invoke(buffer), fileName)
        ' Keeping only the returned count from the left drops the unused padding after the copied
        ' text.
        Return LeftTextTaker.Invoke(buffer, CInt(length))
    End Function

    Public Function NormalizeFolderPath(value As String) As String
        ' Trimming first keeps leading or trailing blanks from deciding the tail check below.
        value = TextTrimmer.Invoke(value)
        ' Three different substrings are each replaced by the same text, read from entry 6563, so
        ' any of the three forms becomes that one text.
        Dim result As String = TextReplacer.Invoke(TextReplacer.Invoke(TextReplacer.Invoke(value, StringResourceTable.ReadString(13478), StringResourceTable.ReadString(6563)), StringResourceTable.ReadString(13499), StringResourceTable.ReadString(6563)), StringResourceTable.ReadString(13524), StringResourceTable.ReadString(6563))
        ' The result's tail, taken at a stored length, is compared with that same text. The
        ' comparison outcome, checked against a stored value, decides whether the text is
        ' appended.
        If If(TextComparer.Invoke(RightTextTaker.Invoke(result, EmbeddedResource.ReadInt32(9776)), StringResourceTable.ReadString(6563), EmbeddedResource.ReadInt32(9780) <> 0) = EmbeddedResource.ReadInt32(9784), 1, 0) = EmbeddedResource.ReadInt32(9788) Then
            result = TwoStringConcatenator.Invoke(result, StringResourceTable.ReadString(6563))
        End If
        Return result
    End Function

    Public Function IsInRange(value As Integer) As Boolean
        ' Each test maps its Boolean to one of two stored integers and treats nonzero as true, so
        ' which branch runs depends on those stored values as well as on value.
        If If(Not (value < EmbeddedResource.ReadInt32(9792) OrElse value > EmbeddedResource.ReadInt32(9796)), EmbeddedResource.ReadInt32(9804), EmbeddedResource.ReadInt32(9800)) <> 0 Then
            Return EmbeddedResource.ReadInt32(9808) <> 0
        ElseIf If(Not (value <> EmbeddedResource.ReadInt32(9812) AndAlso value <> EmbeddedResource.ReadInt32(9816)), EmbeddedResource.ReadInt32(9824), EmbeddedResource.ReadInt32(9820)) <> 0 Then
            Return EmbeddedResource.ReadInt32(9828) <> 0
        Else
            Return EmbeddedResource.ReadInt32(9832) <> 0
        End If
    End Function

    Public Function IsCharInList(value As Integer, text As String) As Boolean
        ' r starts from a stored flag and changes only in the two branches below; any other value
        ' returns it unchanged.
        Dim r As Boolean = EmbeddedResource.ReadInt32(9836) <> 0
        If Not (If(Not (value < EmbeddedResource.ReadInt32(9840) OrElse value > EmbeddedResource.ReadInt32(9844)), EmbeddedResource.ReadInt32(9852), EmbeddedResource.ReadInt32(9848)) <> 0) Then
            If value = EmbeddedResource.ReadInt32(9856) Then
                ' The search string is entry 5629, the same separator AmountToWords splits on. The
                ' position returned is compared with a stored threshold, using a stored compare
                ' mode.
                If TextPositionFinder.Invoke(text, StringResourceTable.ReadString(5629), CType(EmbeddedResource.ReadInt32(9860), CompareMethod)) > EmbeddedResource.ReadInt32(9864) Then
                    r = EmbeddedResource.ReadInt32(9868) <> 0
                End If
            ElseIf Not (If(Not (value <> EmbeddedResource.ReadInt32(9872) AndAlso value <> EmbeddedResource.ReadInt32(9876)), EmbeddedResource.ReadInt32(9884), EmbeddedResource.ReadInt32(9880)) <> 0) Then
                r = EmbeddedResource.ReadInt32(9888) <> 0
            End If
        End If
        Return r
    End Function

    ''' <summary>
    ''' Splits the amount into a whole part c and a fractional part s. Words for the whole part
    ''' build up in e and words for the fraction in r. The two are then joined with fixed wording,
    ''' and four substring replacements are applied.
    ''' </summary>
    Public Function AmountToWords(value As String) As String
        Dim temp As Object
        Dim placeNames As String()
        Dim signFlag As Boolean = EmbeddedResource.ReadInt32(9892) <> 0
        Dim i, u As Byte
        Dim c, s, e, r As String
        Dim args As Object()
        ' The parsed leading number is compared with a stored threshold. When it passes, the sign
        ' flag is set and the text from entry 6580 is removed before the digits are read.
        If LeadingNumberParser.Invoke(value) < EmbeddedResource.ReadDouble(9896) Then
            signFlag = EmbeddedResource.ReadInt32(9904) <> 0
            value = TextReplacer.Invoke(value, StringResourceTable.ReadString(6580), "")
        End If
        e = String.Empty
        r = ""
        ' placeNames is indexed by a digit's distance from the end of its part, so a part longer
        ' than the array allows raises IndexOutOfRangeException in the loops below.
        placeNames = StringArrayFactory.NewArray(EmbeddedResource.ReadInt32(9908))
        placeNames(EmbeddedResource.ReadInt32(9912)) = ""
        placeNames(EmbeddedResource.ReadInt32(9916)) = StringResourceTable.ReadString(13553)
        placeNames(EmbeddedResource.ReadInt32(9920)) = StringResourceTable.ReadString(13560)
        placeNames(EmbeddedResource.ReadInt32(9924)) = StringResourceTable.ReadString(13569)
        placeNames(EmbeddedResource.ReadInt32(9928)) = StringResourceTable.ReadString(13576)
        placeNames(EmbeddedResource.ReadInt32(9932)) = StringResourceTable.ReadString(13587)
        placeNames(EmbeddedResource.ReadInt32(9936)) = StringResourceTable.ReadString(13594)
        ' Whether the separator from entry 5629 occurs picks between splitting and taking the
        ' whole string as the integer part.
        If If(TextPositionFinder.Invoke(value, StringResourceTable.ReadString(5629), CType(EmbeddedResource.ReadInt32(9940), CompareMethod)) = EmbeddedResource.ReadInt32(9944), 1, 0) = EmbeddedResource.ReadInt32(9948) Then
            temp = TextSplitter.Invoke(value, StringResourceTable.ReadString(5629), EmbeddedResource.ReadInt32(9952), CType(EmbeddedResource.ReadInt32(9956), CompareMethod))
            args = ObjectArrayFactory.NewArray(EmbeddedResource.ReadInt32(9960))
            args(EmbeddedResource.ReadInt32(9964)) = EmbeddedResource.ReadInt32(9968)
            ' temp is an Object, so the split result is indexed late-bound through a one-element
            ' argument array. The first piece goes through a numeric conversion before becoming
            ' text again.
            c = ObjectToStringConverter.Invoke(ObjectToDoubleConverter.Invoke(LateIndexGetter.Invoke(temp, args, NoArgumentNames.Value)))
            args = ObjectArrayFactory.NewArray(EmbeddedResource.ReadInt32(9972))
            args(EmbeddedResource.ReadInt32(9976)) = EmbeddedResource.ReadInt32(9980)
            s = ObjectToStringConverter.Invoke(LateIndexGetter.Invoke(temp, args, NoArgumentNames.Value))
        Else
            ' With no separator, c is the parsed number as text and s comes from a stored integer.
            c = ObjectToStringConverter.Invoke(LeadingNumberParser.Invoke(value))
            s = IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9984))
        End If
        If If(TextLengthGetter.Invoke(c) < EmbeddedResource.ReadInt32(9988), 1, 0) = EmbeddedResource.ReadInt32(9992) Then
            ' CByte throws OverflowException if the length minus the stored offset is negative or
            ' above 255.
            u = CByte(TextLengthGetter.Invoke(c) - EmbeddedResource.ReadInt32(9996))
            For i = EmbeddedResource.ReadInt32(10000) To u Step EmbeddedResource.ReadInt32(10024)
                If If(LeadingNumberParser.Invoke(MidTextTaker.Invoke(c, i, EmbeddedResource.ReadInt32(10004))) = EmbeddedResource.ReadDouble(10008), 1, 0) = EmbeddedResource.ReadInt32(10016) Then
                    ' placeNames(u - i) picks the place word from the digit's distance to the end
                    ' of this leading stretch of c.
                    e = ThreeStringConcatenator.Invoke(e, DigitToText(TextToByteConverter.Invoke(MidTextTaker.Invoke(c, i, EmbeddedResource.ReadInt32(10020)))), placeNames(u - i))
                End If
            Next
            ' The leading stretch is closed with the same text as the placeNames entry at index
            ' ReadInt32(9936).
            e = TwoStringConcatenator.Invoke(e, StringResourceTable.ReadString(13594))
        End If
        ' After the leading stretch is spelled out, only a stored number of right-hand characters
        ' of c is kept, so the loop below covers just that tail.
        c = TextTrimmer.Invoke(RightTextTaker.Invoke(c, EmbeddedResource.ReadInt32(10028)))
        For i = EmbeddedResource.ReadInt32(10032) To TextLengthGetter.Invoke(c) Step EmbeddedResource.ReadInt32(10056)
            If If(LeadingNumberParser.Invoke(MidTextTaker.Invoke(c, i, EmbeddedResource.ReadInt32(10036))) = EmbeddedResource.ReadDouble(10040), 1, 0) = EmbeddedResource.ReadInt32(10048) Then
                e = ThreeStringConcatenator.Invoke(e, DigitToText(TextToByteConverter.Invoke(MidTextTaker.Invoke(c, i, EmbeddedResource.ReadInt32(10052)))), placeNames(TextLengthGetter.Invoke(c) - i))
            End If
        Next
        ' If e ends with the word DigitToText gives for 1 and c is longer than a stored length,
        ' that trailing word is cut off and replaced with entry 13614.
        If TextLengthGetter.Invoke(c) > EmbeddedResource.ReadInt32(10060) And TextComparer.Invoke(RightTextTaker.Invoke(e, EmbeddedResource.ReadInt32(10064)), StringResourceTable.ReadString(13603), EmbeddedResource.ReadInt32(10068) <> 0) = EmbeddedResource.ReadInt32(10072) Then
            e = TwoStringConcatenator.Invoke(MidTextTaker.Invoke(e, EmbeddedResource.ReadInt32(10076), TextLengthGetter.Invoke(e) - EmbeddedResource.ReadInt32(10080)), StringResourceTable.ReadString(13614))
        End If
        ' The fraction is spelled out only when its parsed value passes a stored comparison. The
        ' first branch covers an s of one stored length and adds the placeNames text from entry
        ' 13553 after its digit.
        If If(LeadingNumberParser.Invoke(s) = EmbeddedResource.ReadDouble(10084), 1, 0) = EmbeddedResource.ReadInt32(10092) Then
            If TextLengthGetter.Invoke(s) = EmbeddedResource.ReadInt32(10096) Then
                r = ThreeStringConcatenator.Invoke(r, DigitToText(TextToByteConverter.Invoke(MidTextTaker.Invoke(s, EmbeddedResource.ReadInt32(10100), EmbeddedResource.ReadInt32(10104)))), StringResourceTable.ReadString(13553))
            Else
                For i = EmbeddedResource.ReadInt32(10108) To TextLengthGetter.Invoke(s) Step EmbeddedResource.ReadInt32(10132)
                    If If(LeadingNumberParser.Invoke(MidTextTaker.Invoke(s, i, EmbeddedResource.ReadInt32(10112))) = EmbeddedResource.ReadDouble(10116), 1, 0) = EmbeddedResource.ReadInt32(10124) Then
                        r = ThreeStringConcatenator.Invoke(r, DigitToText(TextToByteConverter.Invoke(MidTextTaker.Invoke(s, i, EmbeddedResource.ReadInt32(10128)))), placeNames(TextLengthGetter.Invoke(s) - i))
                    End If
                Next
            End If
        End If
        ' When no whole-part words were produced, e falls back to the text DigitToText gives for
        ' 0.
        If TextComparer.Invoke(e, "", EmbeddedResource.ReadInt32(10136) <> 0) = EmbeddedResource.ReadInt32(10140) Then
            e = StringResourceTable.ReadString(13623)
        End If
        If If(LeadingNumberParser.Invoke(s) = EmbeddedResource.ReadDouble(10144), 1, 0) = EmbeddedResource.ReadInt32(10152) Then
            ' With a fraction, the wording from entries 12145 and 13634 wraps r. Without one,
            ' entry 13647 closes the whole part alone.
            e = FourStringConcatenator.Invoke(e, StringResourceTable.ReadString(12145), r, StringResourceTable.ReadString(13634))
        Else
            e = TwoStringConcatenator.Invoke(e, StringResourceTable.ReadString(13647))
        End If
        ' Each replacement runs from a stored start position for a stored count with a stored
        ' compare mode. The first turns entry 13662 into the same text as a placeNames entry.
        e = RangedTextReplacer.Invoke(e, StringResourceTable.ReadString(13662), StringResourceTable.ReadString(13553), EmbeddedResource.ReadInt32(10156), EmbeddedResource.ReadInt32(10160), CType(EmbeddedResource.ReadInt32(10164), CompareMethod))
        e = RangedTextReplacer.Invoke(e, StringResourceTable.ReadString(13679), StringResourceTable.ReadString(13696), EmbeddedResource.ReadInt32(10168), EmbeddedResource.ReadInt32(10172), CType(EmbeddedResource.ReadInt32(10176), CompareMethod))
        e = RangedTextReplacer.Invoke(e, StringResourceTable.ReadString(13711), StringResourceTable.ReadString(13724), EmbeddedResource.ReadInt32(10180), EmbeddedResource.ReadInt32(10184), CType(EmbeddedResource.ReadInt32(10188), CompareMethod))
        e = RangedTextReplacer.Invoke(e, StringResourceTable.ReadString(13737), StringResourceTable.ReadString(13756), EmbeddedResource.ReadInt32(10192), EmbeddedResource.ReadInt32(10196), CType(EmbeddedResource.ReadInt32(10200), CompareMethod))
        ' If e is nothing but the closing text from entry 13647, the word for 0 is put in front.
        If TextComparer.Invoke(e, StringResourceTable.ReadString(13647), EmbeddedResource.ReadInt32(10204) <> 0) = EmbeddedResource.ReadInt32(10208) Then
            e = TwoStringConcatenator.Invoke(StringResourceTable.ReadString(13623), e)
        End If
        ' signFlag is compared as 1 or 0 with a stored value. Any other outcome puts the prefix
        ' from entry 13773 in front.
        If If(signFlag, 1, 0) = EmbeddedResource.ReadInt32(10212) Then
            Return e
        Else
            Return TwoStringConcatenator.Invoke(StringResourceTable.ReadString(13773), e)
        End If
    End Function

    ''' <summary>
    ''' AmountToWords uses the word for 0 as its fallback when the whole part gives no words. It
    ''' also checks for the word for 1 at the end of the whole part.
    ''' </summary>
    Public Function DigitToText(digit As Byte) As String
        ' Any byte outside 0 to 9 matches no Case and returns String.Empty, so a non-digit adds
        ' nothing but its placeNames entry.
        Dim result As String = String.Empty
        Select Case digit
            Case 0
                result = StringResourceTable.ReadString(13623)
            Case 1
                result = StringResourceTable.ReadString(13603)
            Case 2
                result = StringResourceTable.ReadString(13782)
            Case 3
                result = StringResourceTable.ReadString(13789)
            Case 4
                result = StringResourceTable.ReadString(13796)
            Case 5
                result = StringResourceTable.ReadString(13803)
            Case 6
                result = StringResourceTable.ReadString(13810)
            Case 7
                result = StringResourceTable.ReadString(13815)
            Case 8
                result = StringResourceTable.ReadString(13824)
            Case 9
                result = StringResourceTable.ReadString(13831)
        End Select
        Return result
    End Function

    Public Function IsValidImageFile(fileName As String) As Boolean
        Try
            ' Disposing right after loading releases the file handle that a loaded image keeps
            ' open.
            Dim image As Image = ImageFileLoader.Invoke(fileName)
            image.Dispose()
        Catch ex As OutOfMemoryException
            Return EmbeddedResource.ReadInt32(10216) <> 0
        End Try
        Return EmbeddedResource.ReadInt32(10220) <> 0
    End Function

End Module
End Namespace
