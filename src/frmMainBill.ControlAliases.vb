' Declares the bill form's controls as Friend WithEvents fields, so other parts of this partial
' class can attach handlers with Handles clauses and code elsewhere in the assembly can reach
' them. The fields mix standard Windows Forms controls, DotNetBar bars, tabs and items, and an
' ActiveReports viewer. Each field holds Nothing until assigned, so code that uses them must run
' after they are set.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A StyleManager is a component rather than a visible control; it sets the shared visual style
    ''' for the DotNetBar parts.
    ''' </summary>
    Friend WithEvents ThemeController As DevComponents.DotNetBar.StyleManager
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' LabelItem is a bar item, not a control; its text shows only once it is placed in a bar's
    ''' Items collection.
    ''' </summary>
    Friend WithEvents SummaryLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TotalLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents BalanceLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents DueLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ToolBar As DevComponents.DotNetBar.Bar
    Friend WithEvents PaidLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ReceiptLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ChangeLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents RoomComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RoomLabel As System.Windows.Forms.Label
    Friend WithEvents MonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DiscountTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A SuperTabControl links each SuperTabItem to a SuperTabControlPanel through the item's
    ''' AttachedControl, and shows that panel when the tab is selected.
    ''' </summary>
    Friend WithEvents MainTabControl As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents MainTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents MainTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SecondTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ReportViewer As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents ReportTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents StatusLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents FooterLabelItem As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents NavigationToolbar As DevComponents.DotNetBar.Metro.MetroToolbar
    Friend WithEvents NoteLabel As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' ButtonItem is also a bar item, and its Click event is the one Handles clauses attach to.
    ''' </summary>
    Friend WithEvents PrintButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExportButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EmailButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CloseButtonItem As DevComponents.DotNetBar.ButtonItem
End Class
