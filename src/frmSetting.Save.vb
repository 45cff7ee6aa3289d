Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports RoomPaymentLite.Support

Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveSettings(sender As Object, e As EventArgs) Handles Button1.Click
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6605), Singleton10.GetValue(TextBox2))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6616), Singleton10.GetValue(TextBox5))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6642), Singleton10.GetValue(TextBox10))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6631), Singleton10.GetValue(TextBox6))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6661), Singleton10.GetValue(TextBox11))

        Dim c As Boolean = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox1)) = EmbeddedResource.ReadInt32(9292), 1, 0) = EmbeddedResource.ReadInt32(9296))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), Singleton10.GetValue(TextBox1))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4770), StringResourceTable.ReadString(5599))
        End If

        c = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox3)) = EmbeddedResource.ReadInt32(9300), 1, 0) = EmbeddedResource.ReadInt32(9304))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), Singleton10.GetValue(TextBox3))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4837), StringResourceTable.ReadString(5599))
        End If

        c = (If(InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox4)) = EmbeddedResource.ReadInt32(9308), 1, 0) = EmbeddedResource.ReadInt32(9312))
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), Singleton10.GetValue(TextBox4))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(4929), StringResourceTable.ReadString(5599))
        End If

        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6682), Singleton10.GetValue(TextBox7))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6697), Singleton10.GetValue(TextBox8))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6712), Singleton10.GetValue(TextBox9))

        c = InstanceHolder147.IsChecked(CheckBox1)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), Holder04.Invoke(EmbeddedResource.ReadInt32(9316)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6727), Holder04.Invoke(EmbeddedResource.ReadInt32(9320)))
        End If

        c = InstanceHolder147.IsChecked(CheckBox2)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), Holder04.Invoke(EmbeddedResource.ReadInt32(9324)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6750), Holder04.Invoke(EmbeddedResource.ReadInt32(9328)))
        End If

        c = InstanceHolder147.IsChecked(CheckBox3)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), Holder04.Invoke(EmbeddedResource.ReadInt32(9332)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6777), Holder04.Invoke(EmbeddedResource.ReadInt32(9336)))
        End If

        c = InstanceHolder147.IsChecked(CheckBox4)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), Holder04.Invoke(EmbeddedResource.ReadInt32(9340)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6592), StringResourceTable.ReadString(6798), Holder04.Invoke(EmbeddedResource.ReadInt32(9344)))
        End If

        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4971), BoolFormatter.Format(Singleton10.GetValue(TextBox15)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4980), BoolFormatter.Format(Singleton10.GetValue(TextBox16)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(4989), BoolFormatter.Format(Singleton10.GetValue(TextBox17)))

        c = InstanceHolder147.IsChecked(CheckBox5)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), Holder04.Invoke(EmbeddedResource.ReadInt32(9348)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6832), Holder04.Invoke(EmbeddedResource.ReadInt32(9352)))
        End If

        c = InstanceHolder147.IsChecked(CheckBox6)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), Holder04.Invoke(EmbeddedResource.ReadInt32(9356)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6847), Holder04.Invoke(EmbeddedResource.ReadInt32(9360)))
        End If

        c = InstanceHolder147.IsChecked(CheckBox7)
        If c Then
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), Holder04.Invoke(EmbeddedResource.ReadInt32(9364)))
        Else
            IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6862), Holder04.Invoke(EmbeddedResource.ReadInt32(9368)))
        End If

        c = Holder24.Invoke(Singleton10.GetValue(TextBox12), "", EmbeddedResource.ReadInt32(9372) <> 0) = EmbeddedResource.ReadInt32(9376) Or InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox12)) = EmbeddedResource.ReadInt32(9380)
        If c Then Holder67.Invoke(TextBox12, StringResourceTable.ReadString(5599))

        c = Holder24.Invoke(Singleton10.GetValue(TextBox13), "", EmbeddedResource.ReadInt32(9384) <> 0) = EmbeddedResource.ReadInt32(9388) Or InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox13)) = EmbeddedResource.ReadInt32(9392)
        If c Then Holder67.Invoke(TextBox13, StringResourceTable.ReadString(5599))

        c = Holder24.Invoke(Singleton10.GetValue(TextBox14), "", EmbeddedResource.ReadInt32(9396) <> 0) = EmbeddedResource.ReadInt32(9400) Or InstanceHolder067.ToInt32(Singleton10.GetValue(TextBox14)) = EmbeddedResource.ReadInt32(9404)
        If c Then Holder67.Invoke(TextBox14, StringResourceTable.ReadString(5599))

        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6877), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(TextBox12), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6894), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(TextBox13), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6823), StringResourceTable.ReadString(6911), ReceiptSlot.ValueOrDefault(Singleton10.GetValue(TextBox14), StringResourceTable.ReadString(5599)))
        IniFile.WriteIniValue(_settingsFile, StringResourceTable.ReadString(6989), StringResourceTable.ReadString(7004), GetPictureName())

        Dim formResult As DialogResult = DialogResultReader.Invoke(ApplicationHost.Forms.MainForm)
        SettingsFlusher.Execute()
        SettingsState.IsChanged = EmbeddedResource.ReadInt32(9408) <> 0
        UtilitySlot.Run(Me)
        Dim dgre As DialogResult = MessageBoxService.Show(StringResourceTable.ReadString(12659), StringResourceTable.ReadString(9414), CType(EmbeddedResource.ReadInt32(9412), MessageBoxButtons), CType(EmbeddedResource.ReadInt32(9416), MessageBoxIcon))
    End Sub

End Class
