Partial Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SettingsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RoomRateTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RoomRateLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents DepositTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiscountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DepositLabel As System.Windows.Forms.Label
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents DiscountLabel2 As System.Windows.Forms.Label
    Friend WithEvents ServiceChargeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ServiceChargeLabel2 As System.Windows.Forms.Label
    Friend WithEvents ServiceChargeUnitLabel As System.Windows.Forms.Label
    Friend WithEvents ExtraChargeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraChargeRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowTaxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowTaxLabel As System.Windows.Forms.Label
    Friend WithEvents ShowDiscountLabel As System.Windows.Forms.Label
    Friend WithEvents ShowDepositLabel As System.Windows.Forms.Label
    Friend WithEvents ShowServiceChargeLabel As System.Windows.Forms.Label
    Friend WithEvents MinimumStayTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaximumStayTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GuestCountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GuestCountLabel As System.Windows.Forms.Label
    Friend WithEvents CurrencyLabel2 As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
End Class
