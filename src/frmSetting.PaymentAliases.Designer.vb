Partial Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RoomRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ServiceChargeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TaxIncludedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PaymentOptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RoomRateLabel2 As System.Windows.Forms.Label
    Friend WithEvents TaxRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TaxRateLabel As System.Windows.Forms.Label
    Friend WithEvents DepositTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DepositRequiredCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CashPaymentCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CardPaymentCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DepositLabel2 As System.Windows.Forms.Label
    Friend WithEvents DiscountTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DiscountLabel As System.Windows.Forms.Label
    Friend WithEvents CurrencyLabel As System.Windows.Forms.Label
    Friend WithEvents CurrencyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ServiceChargeLabel As System.Windows.Forms.Label
    Friend WithEvents ReceiptLabel As System.Windows.Forms.Label
    Friend WithEvents ReceiptTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CashLabel As System.Windows.Forms.Label
    Friend WithEvents CardLabel As System.Windows.Forms.Label
    Friend WithEvents CardNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowTotalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button

End Class
