Partial Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents AddItemButton As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents ClearItemButton As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents CheckBoxOne As CheckBox

    Friend WithEvents CheckBoxTwo As CheckBox

    Friend WithEvents ButtonItemThree As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents ButtonItemFour As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents ButtonItemFive As DevComponents.DotNetBar.ButtonItem

    Friend WithEvents ComboBoxOne As ComboBox

    Friend WithEvents LabelOne As Label

    Friend WithEvents ButtonItemSix As DevComponents.DotNetBar.ButtonItem

    Public WithEvents dgvData As DevComponents.DotNetBar.Controls.DataGridViewX

    Friend WithEvents DatePicker As DateTimePicker

    Friend WithEvents LabelTwo As Label

    Friend WithEvents ComboBoxTwo As ComboBox

    Friend WithEvents LabelThree As Label

    Friend WithEvents CheckBoxThree As CheckBox

    Friend WithEvents ButtonOne As Button

    Friend WithEvents ButtonTwo As Button
End Class
