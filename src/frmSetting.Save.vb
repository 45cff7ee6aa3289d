Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports RoomPaymentLite.Support

Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes every field of the form back to _settingsFile, the path SettingsFormLoad builds.
    ''' HandleKeyDown also calls this on F5, passing its key args as the event args. Each section
    ''' and key here matches one that SettingsFormLoad reads, so renaming a key in one place means
    ''' renaming it in the other. Values are written one key at a time as they are met.
    ''' </summary>
    Private Sub SaveSettings(sender As Object, e As EventArgs) Handles Button1.Click
        ' These five text fields go to the first section as typed, with no trimming or checks.
        ' TextBox10 is written before TextBox6, unlike the load order, but each has its own key,
        ' so the order does not matter.
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6605), ControlTextGetter.GetValue(TextBox2))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6616), ControlTextGetter.GetValue(TextBox5))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6642), ControlTextGetter.GetValue(TextBox10))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6631), ControlTextGetter.GetValue(TextBox6))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6661), ControlTextGetter.GetValue(TextBox11))

        ' TextBox1's leading number is made an integer and compared with a stored constant. That
        ' result, folded to 1 or 0, is compared with a second constant to give c. When c is true
        ' the typed text is saved; otherwise the file gets the fixed text that Load shows for
        ' TextBox12 to TextBox14 when nothing usable is saved.
        Dim c As Boolean = (If(LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox1)) = EmbeddedResource.ReadInt32(9292), 1, 0) = EmbeddedResource.ReadInt32(9296))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), ControlTextGetter.GetValue(TextBox1))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), StringResourceTable.ReadString(5599))
        End If

        ' Same two-constant rule as TextBox1, with TextBox3's own pair of constants.
        c = (If(LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox3)) = EmbeddedResource.ReadInt32(9300), 1, 0) = EmbeddedResource.ReadInt32(9304))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), ControlTextGetter.GetValue(TextBox3))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), StringResourceTable.ReadString(5599))
        End If

        ' Same rule again for TextBox4, with its own constants.
        c = (If(LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox4)) = EmbeddedResource.ReadInt32(9308), 1, 0) = EmbeddedResource.ReadInt32(9312))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), ControlTextGetter.GetValue(TextBox4))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), StringResourceTable.ReadString(5599))
        End If

        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6682), ControlTextGetter.GetValue(TextBox7))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6697), ControlTextGetter.GetValue(TextBox8))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6712), ControlTextGetter.GetValue(TextBox9))

        ' Each check box is stored as integer text, one constant for checked and another for
        ' unchecked. Load turns the text back into a number and compares it with its own constant,
        ' so a box keeps its state across a save and load only while the two sets of constants
        ' agree.
        c = CheckBoxCheckedGetter.IsChecked(CheckBox1)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9316)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9320)))
        End If

        c = CheckBoxCheckedGetter.IsChecked(CheckBox2)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9324)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9328)))
        End If

        c = CheckBoxCheckedGetter.IsChecked(CheckBox3)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9332)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9336)))
        End If

        ' This is the key that Load may write itself when its stored text passes the empty-string
        ' test. Saving here always replaces whatever Load put there.
        c = CheckBoxCheckedGetter.IsChecked(CheckBox4)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9340)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9344)))
        End If

        ' Only TextBox15 to TextBox17 are trimmed before they are written. Load reads them back as
        ' stored.
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4971), TextTrimmer.Invoke(ControlTextGetter.GetValue(TextBox15)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4980), TextTrimmer.Invoke(ControlTextGetter.GetValue(TextBox16)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4989), TextTrimmer.Invoke(ControlTextGetter.GetValue(TextBox17)))

        ' Load sets CheckBox5 to CheckBox7 only when the stored value passes the empty test or
        ' matches one of two numbers. A value written here that matches none of these leaves the
        ' box as the form had it on the next load.
        c = CheckBoxCheckedGetter.IsChecked(CheckBox5)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9348)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9352)))
        End If

        c = CheckBoxCheckedGetter.IsChecked(CheckBox6)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9356)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9360)))
        End If

        c = CheckBoxCheckedGetter.IsChecked(CheckBox7)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9364)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), IntegerToStringConverter.Invoke(EmbeddedResource.ReadInt32(9368)))
        End If

        c = TextComparer.Invoke(ControlTextGetter.GetValue(TextBox12), "", EmbeddedResource.ReadInt32(9372) <> 0) = EmbeddedResource.ReadInt32(9376) Or LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox12)) = EmbeddedResource.ReadInt32(9380)
        If c Then ControlTextSetter.Invoke(TextBox12, StringResourceTable.ReadString(5599))

        ' Same test and reset for TextBox13.
        c = TextComparer.Invoke(ControlTextGetter.GetValue(TextBox13), "", EmbeddedResource.ReadInt32(9384) <> 0) = EmbeddedResource.ReadInt32(9388) Or LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox13)) = EmbeddedResource.ReadInt32(9392)
        If c Then ControlTextSetter.Invoke(TextBox13, StringResourceTable.ReadString(5599))

        ' Same test and reset for TextBox14.
        c = TextComparer.Invoke(ControlTextGetter.GetValue(TextBox14), "", EmbeddedResource.ReadInt32(9396) <> 0) = EmbeddedResource.ReadInt32(9400) Or LeadingNumberToIntegerConverter.ToInt32(ControlTextGetter.GetValue(TextBox14)) = EmbeddedResource.ReadInt32(9404)
        If c Then ControlTextSetter.Invoke(TextBox14, StringResourceTable.ReadString(5599))

        ' These writes must come after the resets above, so that a rejected entry reaches the file
        ' as the fallback text. ValueOrDefault is also given that fallback as its default.
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ValueTextFormatter.ValueOrDefault(ControlTextGetter.GetValue(TextBox12), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ValueTextFormatter.ValueOrDefault(ControlTextGetter.GetValue(TextBox13), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ValueTextFormatter.ValueOrDefault(ControlTextGetter.GetValue(TextBox14), StringResourceTable.ReadString(5599)))
        ' The logo goes under the section that Load reads into _storedText2. GetPictureName copies
        ' a newly chosen image into SignPicFolder and then clears _selectedFilePath. A second save
        ' without a new choice therefore writes an empty name, and so does a failed copy once its
        ' message has been shown.
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6989), StringResourceTable.ReadString(7004), GetPictureName())

        ' Once every value is written, the main form is passed to ModalFormShower and pending
        ' events are processed. SettingsState.IsChanged is then set from a stored constant and
        ' this form is refreshed.
        Dim formResult As DialogResult = ModalFormShower.Invoke(ApplicationHost.Forms.MainForm)
        PendingEventsProcessor.Execute()
        SettingsState.IsChanged = EmbeddedResource.ReadInt32(9408) <> 0
        FormRefresher.Invoke(Me)
        ' The closing message comes last, after all writes and the refresh. Its buttons and icon
        ' are stored integers cast to the WinForms enums.
        Dim dgre As DialogResult = MessageBoxService.Show(StringResourceTable.ReadString(12659), StringResourceTable.ReadString(9414), CType(EmbeddedResource.ReadInt32(9412), MessageBoxButtons), CType(EmbeddedResource.ReadInt32(9416), MessageBoxIcon))
    End Sub

End Class
