' Loads the bill settings into the shared SettingsModule.Settings object and applies stored layout
' choices to controls on this partial frmMainBill form. SetupBusiness takes one of two paths. If
' _settingsFile exists, it reads keys from three INI sections through IniFile and turns stored
' numbers into booleans or control values by comparing them with numbers read from
' EmbeddedResource. If the file is absent, it fills most of the same settings from
' StringResourceTable and EmbeddedResource and leaves the controls as they are. Section and key
' names are looked up through StringResourceTable rather than written as literals.
Imports DevComponents.DotNetBar
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads bill and layout settings into SettingsModule.Settings and applies the layout
    ''' choices to cmbPaperSize, chkPrintCopy, SuperTabControl1 and cmbTabAlign. Some missing keys are written back,
    ''' so a later start reads a stored value instead of taking the default branch again.
    ''' </summary>
    Public Sub SetupBusiness()
        ' Holds the report text read from the third section. It is assigned and used only when the
        ' settings file exists.
        Dim reportText As String
        ' _settingsFile is both the path checked here and the file passed to every IniFile
        ' call below. When it is absent, no file is created and nothing is written.
        If My.Computer.FileSystem.FileExists(_settingsFile) Then
            ' Text1 to Text8, Number1 to Number3 and Flag1 to Flag4 all come from the section
            ' named by entry 6592. The layout keys for paper size, copy printing and tab alignment
            ' further down use the same section. A key that is absent yields an empty string, and
            ' later branches test for "" on that basis.
            SettingsModule.Settings.Text1 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6605), "")
            SettingsModule.Settings.Text2 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6616), "")
            SettingsModule.Settings.Text3 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6631), "")
            SettingsModule.Settings.Text4 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6642), "")
            SettingsModule.Settings.Text5 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6661), "")
            ' These three keys must hold numbers. CDbl raises InvalidCastException on an empty or
            ' non-numeric string, so a missing key stops the method at this point, and the
            ' settings after it are never loaded.
            SettingsModule.Settings.Number1 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), ""))
            SettingsModule.Settings.Number2 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), ""))
            SettingsModule.Settings.Number3 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), ""))
            SettingsModule.Settings.Text6 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6682), "")
            SettingsModule.Settings.Text7 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6697), "")
            SettingsModule.Settings.Text8 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6712), "")

            ' Each flag is true or false depending on whether the stored number equals a fixed
            ' table value; a missing key reads as 0. Any other number takes the Else branch, so
            ' the flag is always assigned.
            If Val(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), "")) = EmbeddedResource.ReadDouble(4804) Then
                ' The boolean is taken from an Int32 table entry compared with 0, not from the
                ' stored text. Any nonzero entry therefore means True.
                SettingsModule.Settings.Flag1 = EmbeddedResource.ReadInt32(4812) <> 0
            Else
                SettingsModule.Settings.Flag1 = EmbeddedResource.ReadInt32(4816) <> 0
            End If
            If Val(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), "")) = EmbeddedResource.ReadDouble(4820) Then
                SettingsModule.Settings.Flag2 = EmbeddedResource.ReadInt32(4828) <> 0
            Else
                SettingsModule.Settings.Flag2 = EmbeddedResource.ReadInt32(4832) <> 0
            End If
            If Val(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), "")) = EmbeddedResource.ReadDouble(4836) Then
                SettingsModule.Settings.Flag3 = EmbeddedResource.ReadInt32(4844) <> 0
            Else
                SettingsModule.Settings.Flag3 = EmbeddedResource.ReadInt32(4848) <> 0
            End If
            ' Writing a value when the key is empty guarantees that the CDbl on the next test sees
            ' a number. Without this step, a missing key would raise InvalidCastException instead
            ' of falling to the Else branch.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), "") = "" Then
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), CStr(EmbeddedResource.ReadInt32(4860)))
            End If
            ' The key is read again after the possible write, so a freshly written value is
            ' compared against the table in the same call.
            If CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), "")) = EmbeddedResource.ReadDouble(4864) Then
                SettingsModule.Settings.Flag4 = EmbeddedResource.ReadInt32(4872) <> 0
            Else
                SettingsModule.Settings.Flag4 = EmbeddedResource.ReadInt32(4876) <> 0
            End If

            ' ExtraText1 to ExtraText3, ExtraFlag1 to ExtraFlag3 and ExtraNumber1 to ExtraNumber3
            ' come from a second section, named by entry 6823. A missing text key leaves the
            ' setting as an empty string.
            SettingsModule.Settings.ExtraText1 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4971), "")
            SettingsModule.Settings.ExtraText2 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4980), "")
            SettingsModule.Settings.ExtraText3 = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4989), "")

            ' This uses three-way logic with no Else. An empty key gives a fixed value, and either
            ' of two table numbers gives its own value. Any other number leaves ExtraFlag1 with
            ' whatever it held before. Each ElseIf reads the file again rather than reusing the
            ' first read.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), "") = "" Then
                SettingsModule.Settings.ExtraFlag1 = EmbeddedResource.ReadInt32(4888) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), "")) = EmbeddedResource.ReadDouble(4892) Then
                SettingsModule.Settings.ExtraFlag1 = EmbeddedResource.ReadInt32(4900) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), "")) = EmbeddedResource.ReadDouble(4904) Then
                SettingsModule.Settings.ExtraFlag1 = EmbeddedResource.ReadInt32(4912) <> 0
            End If
            ' Follows the same pattern as ExtraFlag1. A number that matches neither table value
            ' leaves ExtraFlag2 unchanged, and a non-numeric value raises InvalidCastException in
            ' the CDbl.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), "") = "" Then
                SettingsModule.Settings.ExtraFlag2 = EmbeddedResource.ReadInt32(4924) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), "")) = EmbeddedResource.ReadDouble(4928) Then
                SettingsModule.Settings.ExtraFlag2 = EmbeddedResource.ReadInt32(4936) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), "")) = EmbeddedResource.ReadDouble(4940) Then
                SettingsModule.Settings.ExtraFlag2 = EmbeddedResource.ReadInt32(4948) <> 0
            End If
            ' Follows the same pattern for ExtraFlag3. Nothing is written back here, so an empty
            ' key takes this first branch again on every start.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), "") = "" Then
                SettingsModule.Settings.ExtraFlag3 = EmbeddedResource.ReadInt32(4960) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), "")) = EmbeddedResource.ReadDouble(4964) Then
                SettingsModule.Settings.ExtraFlag3 = EmbeddedResource.ReadInt32(4972) <> 0
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), "")) = EmbeddedResource.ReadDouble(4976) Then
                SettingsModule.Settings.ExtraFlag3 = EmbeddedResource.ReadInt32(4984) <> 0
            End If

            ' A non-empty value is parsed with CDbl, and an empty one falls back to table entry
            ' 5599. Number1 uses the same entry when the file is absent. The fallback is not
            ' written back to the file.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), "") <> "" Then
                SettingsModule.Settings.ExtraNumber1 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ""))
            Else
                SettingsModule.Settings.ExtraNumber1 = CDbl(StringResourceTable.ReadString(5599))
            End If
            ' Works like ExtraNumber1 but reads its own key. A non-numeric stored value still
            ' raises InvalidCastException.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), "") <> "" Then
                SettingsModule.Settings.ExtraNumber2 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ""))
            Else
                SettingsModule.Settings.ExtraNumber2 = CDbl(StringResourceTable.ReadString(5599))
            End If
            ' Works like ExtraNumber1 but reads its own key. A non-numeric stored value still
            ' raises InvalidCastException.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), "") <> "" Then
                SettingsModule.Settings.ExtraNumber3 = CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ""))
            Else
                SettingsModule.Settings.ExtraNumber3 = CDbl(StringResourceTable.ReadString(5599))
            End If

            ' Both an empty key and the matching table value set cmbPaperSize to a fixed value. The
            ' key is then rewritten from the control's own value, so the file holds what was
            ' actually applied.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6928), "") = "" Then
                ComboBoxSelectedIndexSetter.SetValue(cmbPaperSize, EmbeddedResource.ReadInt32(5032))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6928), CStr(ComboBoxSelectedIndexGetter.GetValue(cmbPaperSize)))
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6928), "")) = EmbeddedResource.ReadDouble(5036) Then
                ComboBoxSelectedIndexSetter.SetValue(cmbPaperSize, EmbeddedResource.ReadInt32(5044))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6928), CStr(ComboBoxSelectedIndexGetter.GetValue(cmbPaperSize)))
            Else
                ' This branch passes the stored number straight to the setter and does not rewrite
                ' it. CInt rounds to the nearest even integer, so "2.5" gives 2 and "3.5" gives 4.
                ' A value outside the combo's range is handed to the setter unchanged.
                ComboBoxSelectedIndexSetter.SetValue(cmbPaperSize, CInt(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6928), "")))
            End If

            ' An empty key sets the toggle but writes nothing back, unlike the keys around it.
            ' A value matching neither table number leaves chkPrintCopy unchanged.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "") = "" Then
                ' Here the checkbox state comes from a table entry compared with 0, not from the
                ' stored number itself.
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5056) <> 0)
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "")) = EmbeddedResource.ReadDouble(5060) Then
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5068) <> 0)
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "")) = EmbeddedResource.ReadDouble(5072) Then
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5080) <> 0)
            End If
            ' This block repeats the previous test on the same key with different table entries.
            ' Because it runs second, its assignment wins whenever one of its branches matches.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "") = "" Then
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5092) <> 0)
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "")) = EmbeddedResource.ReadDouble(5096) Then
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5104) <> 0)
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6947), "")) = EmbeddedResource.ReadDouble(5108) Then
                CheckBoxCheckedSetter.InvokeInstance(chkPrintCopy, EmbeddedResource.ReadInt32(5116) <> 0)
            End If

            ' Each recognised value sets three things together: the tab strip alignment, a
            ' rewritten key value and cmbTabAlign. Keep them in step when adding a case.
            If IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), "") = "" Then
                ' The value written back is a table entry, not one read from SuperTabControl1 or
                ' cmbTabAlign. This differs from the paper size case, which copies the control's
                ' own value.
                TabAlignmentSetter.SetAlignment(SuperTabControl1, CType(EmbeddedResource.ReadInt32(5128), eTabStripAlignment))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(5132)))
                ComboBoxSelectedIndexSetter.SetValue(cmbTabAlign, EmbeddedResource.ReadInt32(5136))
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), "")) = EmbeddedResource.ReadDouble(5140) Then
                TabAlignmentSetter.SetAlignment(SuperTabControl1, CType(EmbeddedResource.ReadInt32(5148), eTabStripAlignment))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(5152)))
                ComboBoxSelectedIndexSetter.SetValue(cmbTabAlign, EmbeddedResource.ReadInt32(5156))
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), "")) = EmbeddedResource.ReadDouble(5160) Then
                TabAlignmentSetter.SetAlignment(SuperTabControl1, CType(EmbeddedResource.ReadInt32(5168), eTabStripAlignment))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(5172)))
                ComboBoxSelectedIndexSetter.SetValue(cmbTabAlign, EmbeddedResource.ReadInt32(5176))
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), "")) = EmbeddedResource.ReadDouble(5180) Then
                TabAlignmentSetter.SetAlignment(SuperTabControl1, CType(EmbeddedResource.ReadInt32(5188), eTabStripAlignment))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(5192)))
                ComboBoxSelectedIndexSetter.SetValue(cmbTabAlign, EmbeddedResource.ReadInt32(5196))
            ElseIf CDbl(IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), "")) = EmbeddedResource.ReadDouble(5200) Then
                TabAlignmentSetter.SetAlignment(SuperTabControl1, CType(EmbeddedResource.ReadInt32(5208), eTabStripAlignment))
                IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6966), CStr(EmbeddedResource.ReadInt32(5212)))
                ComboBoxSelectedIndexSetter.SetValue(cmbTabAlign, EmbeddedResource.ReadInt32(5216))
            End If

            ' Report text comes from a third section, named by entry 6989. A missing key gives an
            ' empty string, which is stored as is.
            reportText = IniFile.ReadIniValue(_settingsFile, StringResourceTable.ReadString(6989), StringResourceTable.ReadString(7004), "")
            SettingsModule.Settings.ReportText = reportText
        Else
            ' This branch does not assign Flag2, Flag3, Flag4 or ReportText, so they keep whatever
            ' SettingsModule.Settings already held. It also creates no file, so the next call
            ' takes this branch again.
            SettingsModule.Settings.Text1 = StringResourceTable.ReadString(7017)
            SettingsModule.Settings.Text2 = StringResourceTable.ReadString(7100)
            SettingsModule.Settings.Text3 = StringResourceTable.ReadString(7232)
            SettingsModule.Settings.Text4 = StringResourceTable.ReadString(7259)
            SettingsModule.Settings.Text5 = StringResourceTable.ReadString(7282)
            SettingsModule.Settings.Number1 = CDbl(StringResourceTable.ReadString(5599))
            SettingsModule.Settings.Number2 = CDbl(StringResourceTable.ReadString(7323))
            SettingsModule.Settings.Number3 = CDbl(StringResourceTable.ReadString(7334))
            SettingsModule.Settings.Flag1 = EmbeddedResource.ReadInt32(5220) <> 0
            SettingsModule.Settings.Text6 = StringResourceTable.ReadString(7343)
            SettingsModule.Settings.Text7 = StringResourceTable.ReadString(7428)
            SettingsModule.Settings.Text8 = StringResourceTable.ReadString(7545)
            ' With no file, the three extra texts are set to empty strings rather than to table
            ' entries.
            SettingsModule.Settings.ExtraText1 = ""
            SettingsModule.Settings.ExtraText2 = ""
            SettingsModule.Settings.ExtraText3 = ""
            SettingsModule.Settings.ExtraFlag1 = EmbeddedResource.ReadInt32(5224) <> 0
            SettingsModule.Settings.ExtraFlag2 = EmbeddedResource.ReadInt32(5228) <> 0
            SettingsModule.Settings.ExtraFlag3 = EmbeddedResource.ReadInt32(5232) <> 0
            ' All three extra numbers share table entry 5599, the same fallback used above when
            ' their keys are empty.
            SettingsModule.Settings.ExtraNumber1 = CDbl(StringResourceTable.ReadString(5599))
            SettingsModule.Settings.ExtraNumber2 = CDbl(StringResourceTable.ReadString(5599))
            SettingsModule.Settings.ExtraNumber3 = CDbl(StringResourceTable.ReadString(5599))
        End If
    End Sub
End Class
