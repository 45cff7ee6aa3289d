' Fills the settings form when it loads, from an INI-style file whose path is the startup folder
' joined with a stored file name. If that file exists, text boxes take values read by section and
' key, and check boxes are set by testing stored values against constants. One key may be written
' back before it is read again, and PictureBox1 and three other controls are resized or moved
' before a logo source is chosen. If the file is missing, fixed texts and check states are shown
' instead. Section names, keys, fallbacks and numbers all come from StringResourceTable and
' EmbeddedResource lookups.
Imports System.Data.SQLite
Imports DevExpress.Utils
Imports RoomPaymentLite.Support

Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills the settings screen from the file at _settingsFile. Every value is read by section
    ''' and key with an empty default, so an absent entry reaches the tests below as empty text.
    ''' </summary>
    Private Sub SettingsFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' _settingsFile is set first because the existence check, every read and the one write
        ' below all use it. The startup path goes through NormalizeFolderPath before the file name
        ' is appended.
        _settingsFile = TwoStringConcatenator.Invoke(IniFile.NormalizeFolderPath(StartupPathGetter.Invoke()), StringResourceTable.ReadString(10858))
        ' pt is given values only in the file-found branch. The missing-file branch never touches
        ' it.
        Dim pt As Point
        ' The two branches never mix. Only the first one reads or writes the file; the second
        ' shows fixed values.
        If FileExistsChecker.InvokeInstance(ComputerFileSystemAccessor.InvokeInstance(ApplicationHost.Computer), _settingsFile) Then
            ' Eleven text boxes in a row copy raw values from the section named by entry 6592,
            ' each under its own key, with no checking or conversion.
            ControlTextSetter.Invoke(TextBox2, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6605), ""))
            ControlTextSetter.Invoke(TextBox5, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6616), ""))
            ControlTextSetter.Invoke(TextBox6, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6631), ""))
            ControlTextSetter.Invoke(TextBox10, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6642), ""))
            ControlTextSetter.Invoke(TextBox11, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6661), ""))
            ControlTextSetter.Invoke(TextBox1, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), ""))
            ControlTextSetter.Invoke(TextBox3, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), ""))
            ControlTextSetter.Invoke(TextBox4, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), ""))
            ControlTextSetter.Invoke(TextBox7, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6682), ""))
            ControlTextSetter.Invoke(TextBox8, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6697), ""))
            ControlTextSetter.Invoke(TextBox9, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6712), ""))
            ' LeadingNumberParser turns the stored text into a number that is compared with a
            ' stored Double. A match takes the first stored Int32 and any other result takes the
            ' second. Each Int32 becomes the Checked state by testing it for non-zero.
            If LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), "")) = EmbeddedResource.ReadDouble(8992) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox1, EmbeddedResource.ReadInt32(9000) <> 0)
            Else
                CheckBoxCheckedSetter.InvokeInstance(CheckBox1, EmbeddedResource.ReadInt32(9004) <> 0)
            End If
            ' Same two-way rule for CheckBox2, with its own key and its own stored constants, so
            ' changing one box's constants does not affect another box.
            If LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), "")) = EmbeddedResource.ReadDouble(9008) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox2, EmbeddedResource.ReadInt32(9016) <> 0)
            Else
                CheckBoxCheckedSetter.InvokeInstance(CheckBox2, EmbeddedResource.ReadInt32(9020) <> 0)
            End If
            ' Same two-way rule again for CheckBox3, with separate key and constants.
            If LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), "")) = EmbeddedResource.ReadDouble(9024) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox3, EmbeddedResource.ReadInt32(9032) <> 0)
            Else
                CheckBoxCheckedSetter.InvokeInstance(CheckBox3, EmbeddedResource.ReadInt32(9036) <> 0)
            End If
            ' TextComparer compares the stored value with empty text, using a flag taken from a
            ' stored Int32. When the result equals another stored Int32, the key is written before
            ' it is read again for CheckBox4. This order lets CheckBox4 see the written value.
            If TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), ""), "", EmbeddedResource.ReadInt32(9040) <> 0) = EmbeddedResource.ReadInt32(9044) Then
                ' This is the only write to the settings file in this method. A stored integer is
                ' converted to text and saved under the same section and key.
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9048)))
            End If
            ' The key is read again after the possible write, so CheckBox4 is tested against the
            ' value now in the file and not the one read at the start.
            If LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), "")) = EmbeddedResource.ReadDouble(9052) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox4, EmbeddedResource.ReadInt32(9060) <> 0)
            Else
                CheckBoxCheckedSetter.InvokeInstance(CheckBox4, EmbeddedResource.ReadInt32(9064) <> 0)
            End If
            ' Three text boxes take values from a second section, named by entry 6823. As with the
            ' first section, an absent key gives empty text.
            ControlTextSetter.Invoke(TextBox15, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4971), ""))
            ControlTextSetter.Invoke(TextBox16, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4980), ""))
            ControlTextSetter.Invoke(TextBox17, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4989), ""))
            ' Only three outcomes set CheckBox5: the empty-string comparison, or one of two
            ' numeric values. Any other stored value leaves the box in the state it already had on
            ' the form.
            If TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), ""), "", EmbeddedResource.ReadInt32(9068) <> 0) = EmbeddedResource.ReadInt32(9072) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox5, EmbeddedResource.ReadInt32(9076) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), "")) = EmbeddedResource.ReadDouble(9080) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox5, EmbeddedResource.ReadInt32(9088) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), "")) = EmbeddedResource.ReadDouble(9092) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox5, EmbeddedResource.ReadInt32(9100) <> 0)
            End If
            ' Same three-way rule as CheckBox5. A value that matches none of them leaves
            ' CheckBox6 as it was.
            If TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), ""), "", EmbeddedResource.ReadInt32(9104) <> 0) = EmbeddedResource.ReadInt32(9108) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox6, EmbeddedResource.ReadInt32(9112) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), "")) = EmbeddedResource.ReadDouble(9116) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox6, EmbeddedResource.ReadInt32(9124) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), "")) = EmbeddedResource.ReadDouble(9128) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox6, EmbeddedResource.ReadInt32(9136) <> 0)
            End If
            ' Same three-way rule again. An unmatched value leaves CheckBox7 as it was.
            If TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), ""), "", EmbeddedResource.ReadInt32(9140) <> 0) = EmbeddedResource.ReadInt32(9144) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox7, EmbeddedResource.ReadInt32(9148) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), "")) = EmbeddedResource.ReadDouble(9152) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox7, EmbeddedResource.ReadInt32(9160) <> 0)
            ElseIf LeadingNumberParser.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), "")) = EmbeddedResource.ReadDouble(9164) Then
                CheckBoxCheckedSetter.InvokeInstance(CheckBox7, EmbeddedResource.ReadInt32(9172) <> 0)
            End If
            ' The inner If turns the comparison into 1 or 0, and that number is checked against a
            ' stored Int32. If the comparison gives the value at 9180, the inner If yields 1, and
            ' the branch is taken only when the value at 9184 is also 1. With 0 there, the branch
            ' is taken when the comparison does not give it.
            If If(TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ""), "", EmbeddedResource.ReadInt32(9176) <> 0) = EmbeddedResource.ReadInt32(9180), 1, 0) = EmbeddedResource.ReadInt32(9184) Then
                ' The stored value is read from the file a second time here instead of being kept
                ' from the test above.
                ControlTextSetter.Invoke(TextBox12, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ""))
            Else
                ' Entry 5599 is the same fallback text used for TextBox13 and TextBox14 and, in
                ' the missing-file branch, for all three of these boxes.
                ControlTextSetter.Invoke(TextBox12, StringResourceTable.ReadString(5599))
            End If
            ' Same 1-or-0 rule as TextBox12, applied to TextBox13 with its own key and constants.
            If If(TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ""), "", EmbeddedResource.ReadInt32(9188) <> 0) = EmbeddedResource.ReadInt32(9192), 1, 0) = EmbeddedResource.ReadInt32(9196) Then
                ControlTextSetter.Invoke(TextBox13, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ""))
            Else
                ControlTextSetter.Invoke(TextBox13, StringResourceTable.ReadString(5599))
            End If
            ' Same rule again for TextBox14, with its own key and constants.
            If If(TextComparer.Invoke(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ""), "", EmbeddedResource.ReadInt32(9200) <> 0) = EmbeddedResource.ReadInt32(9204), 1, 0) = EmbeddedResource.ReadInt32(9208) Then
                ControlTextSetter.Invoke(TextBox14, IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ""))
            Else
                ControlTextSetter.Invoke(TextBox14, StringResourceTable.ReadString(5599))
            End If
            ' One Point is reused for every step. It first becomes PictureBox1's size, then is
            ' overwritten with each control's location, so each pair of values must be set
            ' immediately before its own use.
            PointAssigner.Invoke(pt, EmbeddedResource.ReadInt32(9212), EmbeddedResource.ReadInt32(9216))
            ' SizeFromPointFactory turns the pair in pt into PictureBox1's width and height. This
            ' happens before pt is reassigned for the location.
            ControlSizeSetter.InvokeInstance(PictureBox1, SizeFromPointFactory.Invoke(pt))
            PointAssigner.Invoke(pt, EmbeddedResource.ReadInt32(9220), EmbeddedResource.ReadInt32(9224))
            ' PictureBox1 is placed after it has been sized. Button3, Button4 and Label15 then
            ' each take the next two stored Int32 values as coordinates.
            ControlLocationSetter.InvokeInstance(PictureBox1, pt)
            PointAssigner.Invoke(pt, EmbeddedResource.ReadInt32(9228), EmbeddedResource.ReadInt32(9232))
            ControlLocationSetter.InvokeInstance(Button3, pt)
            PointAssigner.Invoke(pt, EmbeddedResource.ReadInt32(9236), EmbeddedResource.ReadInt32(9240))
            ControlLocationSetter.InvokeInstance(Button4, pt)
            PointAssigner.Invoke(pt, EmbeddedResource.ReadInt32(9244), EmbeddedResource.ReadInt32(9248))
            ControlLocationSetter.InvokeInstance(Label15, pt)
            ' The logo setting is read from a different section than the fields above. When it
            ' passes the test, the stored text is handed to the form's own loader. Otherwise
            ' PictureBox1 gets an image from a path built on ImportContext.AppPath.
            _storedText2 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6989), StringResourceTable.ReadString(7004), "")
            ' Same 1-or-0 rule as the TextBox12 to TextBox14 checks. The value is kept in
            ' _storedText2, so the text that is tested is also the text passed on, with no second
            ' read.
            If If(TextComparer.Invoke(_storedText2, "", EmbeddedResource.ReadInt32(9252) <> 0) = EmbeddedResource.ReadInt32(9256), 1, 0) = EmbeddedResource.ReadInt32(9260) Then
                ' SettingsPictureShower receives the form itself along with the stored text.
                SettingsPictureShower.InvokeInstance(Me, _storedText2)
            Else
                ' The image path joins ImportContext.AppPath and entry 12608 directly through
                ' TwoStringConcatenator, without the NormalizeFolderPath step used for
                ' _settingsFile.
                PictureBoxImageSetter.InvokeInstance(PictureBox1, ImageFileLoader.Invoke(TwoStringConcatenator.Invoke(ImportContext.AppPath, StringResourceTable.ReadString(12608))))
            End If
        Else
            ' Default path, taken when the settings file is not found. Nothing is written to disk
            ' here and only fixed values are shown. PictureBox1, the buttons and Label15 keep their
            ' form positions, and no logo image is loaded on this path.
            ControlTextSetter.Invoke(TextBox2, StringResourceTable.ReadString(7017))
            ' Each text box in this branch gets its own fixed entry from StringResourceTable, not
            ' a file value.
            ControlTextSetter.Invoke(TextBox5, StringResourceTable.ReadString(7100))
            ControlTextSetter.Invoke(TextBox6, StringResourceTable.ReadString(7232))
            ControlTextSetter.Invoke(TextBox10, StringResourceTable.ReadString(7259))
            ControlTextSetter.Invoke(TextBox11, StringResourceTable.ReadString(7282))
            ' TextBox1 gets entry 12631 here, a different entry from any used in the file-found
            ' branch.
            ControlTextSetter.Invoke(TextBox1, StringResourceTable.ReadString(12631))
            ControlTextSetter.Invoke(TextBox3, StringResourceTable.ReadString(5599))
            ControlTextSetter.Invoke(TextBox3, StringResourceTable.ReadString(7323))
            ControlTextSetter.Invoke(TextBox4, StringResourceTable.ReadString(7334))
            ' The four check states come from their own stored Int32 values, each tested for
            ' non-zero. These are separate from the constants used when the file exists.
            CheckBoxCheckedSetter.InvokeInstance(CheckBox1, EmbeddedResource.ReadInt32(9264) <> 0)
            CheckBoxCheckedSetter.InvokeInstance(CheckBox2, EmbeddedResource.ReadInt32(9268) <> 0)
            CheckBoxCheckedSetter.InvokeInstance(CheckBox3, EmbeddedResource.ReadInt32(9272) <> 0)
            CheckBoxCheckedSetter.InvokeInstance(CheckBox4, EmbeddedResource.ReadInt32(9276) <> 0)
            ControlTextSetter.Invoke(TextBox7, StringResourceTable.ReadString(7343))
            ControlTextSetter.Invoke(TextBox8, StringResourceTable.ReadString(7428))
            ControlTextSetter.Invoke(TextBox9, StringResourceTable.ReadString(7545))
            ' The three text boxes of the second section are cleared to empty text instead of
            ' being given stored entries.
            ControlTextSetter.Invoke(TextBox15, "")
            ControlTextSetter.Invoke(TextBox16, "")
            ControlTextSetter.Invoke(TextBox17, "")
            ' CheckBox5 to CheckBox7 are always set here. In the file-found branch, a value that
            ' matches no case leaves them unchanged.
            CheckBoxCheckedSetter.InvokeInstance(CheckBox5, EmbeddedResource.ReadInt32(9280) <> 0)
            CheckBoxCheckedSetter.InvokeInstance(CheckBox6, EmbeddedResource.ReadInt32(9284) <> 0)
            CheckBoxCheckedSetter.InvokeInstance(CheckBox7, EmbeddedResource.ReadInt32(9288) <> 0)
            ' TextBox12 to TextBox14 get the same fallback entry 5599 that the file-found branch
            ' uses when its test fails.
            ControlTextSetter.Invoke(TextBox12, StringResourceTable.ReadString(5599))
            ControlTextSetter.Invoke(TextBox13, StringResourceTable.ReadString(5599))
            ControlTextSetter.Invoke(TextBox14, StringResourceTable.ReadString(5599))
        End If
    End Sub
End Class
