' Screens key presses on the form by range-checking each typed character's converted code.
Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub FilterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The range-check result goes to the setter unchanged, without negation.
        Support.KeyPressHandledSetter.Invoke(e, Support.IniFile.IsInRange(Support.CharCodeConverter.Convert(Support.KeyCharGetter.Invoke(e))))
    End Sub

End Class
