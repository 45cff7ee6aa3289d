Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports RoomPaymentLite.Support

Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveSettings(sender As Object, e As EventArgs)
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6605), Singleton10.GetValue(txtInfo1))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6616), Singleton10.GetValue(txtInfo2))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6642), Singleton10.GetValue(txtInfo3))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6631), Singleton10.GetValue(txtInfo4))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6661), Singleton10.GetValue(txtInfo5))

        Dim c As Boolean = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(txtInfo6)) = EmbeddedResource.ReadInt32(9292), 1, 0) = EmbeddedResource.ReadInt32(9296))
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), Singleton10.GetValue(txtInfo6))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), StringResourceTable.ReadString(5599))
        End If

        c = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(txtInfo7)) = EmbeddedResource.ReadInt32(9300), 1, 0) = EmbeddedResource.ReadInt32(9304))
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), Singleton10.GetValue(txtInfo7))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), StringResourceTable.ReadString(5599))
        End If

        c = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(txtInfo8)) = EmbeddedResource.ReadInt32(9308), 1, 0) = EmbeddedResource.ReadInt32(9312))
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), Singleton10.GetValue(txtInfo8))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), StringResourceTable.ReadString(5599))
        End If

        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6682), Singleton10.GetValue(txtInfo9))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6697), Singleton10.GetValue(txtInfo10))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6712), Singleton10.GetValue(txtInfo11))

        c = InstanceHolder147.IsChecked(chkInfo1)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), Holder04.FromInt32(EmbeddedResource.ReadInt32(9316)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), Holder04.FromInt32(EmbeddedResource.ReadInt32(9320)))
        End If

        c = InstanceHolder147.IsChecked(chkInfo2)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), Holder04.FromInt32(EmbeddedResource.ReadInt32(9324)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), Holder04.FromInt32(EmbeddedResource.ReadInt32(9328)))
        End If

        c = InstanceHolder147.IsChecked(chkInfo3)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), Holder04.FromInt32(EmbeddedResource.ReadInt32(9332)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), Holder04.FromInt32(EmbeddedResource.ReadInt32(9336)))
        End If

        c = InstanceHolder147.IsChecked(chkInfo4)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), Holder04.FromInt32(EmbeddedResource.ReadInt32(9340)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), Holder04.FromInt32(EmbeddedResource.ReadInt32(9344)))
        End If

        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4971), BoolFormatter.Format(Singleton10.GetValue(tglOption1)))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4980), BoolFormatter.Format(Singleton10.GetValue(tglOption2)))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4989), BoolFormatter.Format(Singleton10.GetValue(tglOption3)))

        c = InstanceHolder147.IsChecked(chkOption1)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), Holder04.FromInt32(EmbeddedResource.ReadInt32(9348)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), Holder04.FromInt32(EmbeddedResource.ReadInt32(9352)))
        End If

        c = InstanceHolder147.IsChecked(chkOption2)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), Holder04.FromInt32(EmbeddedResource.ReadInt32(9356)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), Holder04.FromInt32(EmbeddedResource.ReadInt32(9360)))
        End If

        c = InstanceHolder147.IsChecked(chkOption3)
        If c Then
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), Holder04.FromInt32(EmbeddedResource.ReadInt32(9364)))
        Else
            IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), Holder04.FromInt32(EmbeddedResource.ReadInt32(9368)))
        End If

        c = Holder24.Compare(Singleton10.GetValue(txtOption1), "", EmbeddedResource.ReadInt32(9372) <> 0) = EmbeddedResource.ReadInt32(9376) Or InstanceHolder067.ToInt32(Singleton10.GetValue(txtOption1)) = EmbeddedResource.ReadInt32(9380)
        If c Then Holder67.SetText(txtOption1, StringResourceTable.ReadString(5599))

        c = Holder24.Compare(Singleton10.GetValue(txtOption2), "", EmbeddedResource.ReadInt32(9384) <> 0) = EmbeddedResource.ReadInt32(9388) Or InstanceHolder067.ToInt32(Singleton10.GetValue(txtOption2)) = EmbeddedResource.ReadInt32(9392)
        If c Then Holder67.SetText(txtOption2, StringResourceTable.ReadString(5599))

        c = Holder24.Compare(Singleton10.GetValue(txtOption3), "", EmbeddedResource.ReadInt32(9396) <> 0) = EmbeddedResource.ReadInt32(9400) Or InstanceHolder067.ToInt32(Singleton10.GetValue(txtOption3)) = EmbeddedResource.ReadInt32(9404)
        If c Then Holder67.SetText(txtOption3, StringResourceTable.ReadString(5599))

        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(txtOption1), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(txtOption2), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(txtOption3), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsSection, StringResourceTable.ReadString(6989), StringResourceTable.ReadString(12646), GetPictureName())

        Dim formResult As DialogResult = DialogResultReader.Read(ApplicationHost.Forms.MainForm)
        SettingsFlusher.Flush()
        SettingsState.IsChanged = EmbeddedResource.ReadInt32(9408) <> 0
        UtilitySlot.Run(Me)
        Dim dgre As DialogResult = MessageBoxService.Show(StringResourceTable.ReadString(12659), StringResourceTable.ReadString(9414), CType(EmbeddedResource.ReadInt32(9412), MessageBoxButtons), CType(EmbeddedResource.ReadInt32(9416), MessageBoxIcon))
    End Sub

End Class
