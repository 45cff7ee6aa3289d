' Main billing window that holds the form's controls, a settings file path and one bill report
' object, and reacts to toolbar clicks. Controls are declared here and set up by
' InitializeComponent in the constructor. The Add button hands the grid's name to LoadBillGrid.
' The Setup button opens the settings window as a modal dialog. PrintOption lets other code read
' the selected paper size.
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that methods can attach to its events with Handles
    ''' clauses, as the itemAdd and itemSetup click handlers below do.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDeveloper As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblHtml As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblEmail As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblDB As DevComponents.DotNetBar.LabelItem
    Friend WithEvents statusBar As DevComponents.DotNetBar.Bar
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MetroToolbar1 As DevComponents.DotNetBar.Metro.MetroToolbar
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents itemAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemEdit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemTransfer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemPrintAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemExportCSV As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkPrintElectric As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintWater As System.Windows.Forms.CheckBox
    Friend WithEvents ItemSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents itemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbTabAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents itemImportCSV As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents dtpDatePrint As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkPrintCopy As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button

    ''' <summary>
    ''' The INI file in the Config folder under the executable's folder. It is fixed once, when the
    ''' form is built.
    ''' </summary>
    Dim _settingsFile As String = Application.StartupPath & "\Config\RoomPaymentLite.ini"
    ''' <summary>
    ''' A single report object is created along with the form and kept in this field for the form's
    ''' whole life.
    ''' </summary>
    Dim _currentBill As New arRentRoomBill

    ''' <summary>
    ''' VB runs the field initializers above before this body, so the settings path and the bill
    ''' object already exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The report's print option: the paper size picked in the main window.
    ''' </summary>
    Public ReadOnly Property PrintOption As Integer
        Get
            ' The value is the zero-based position of the chosen paper size, so the second entry
            ' gives 1. It is -1 when no entry is selected, so callers must handle that case.
            Return cmbPaperSize.SelectedIndex
        End Get
    End Property

    Private Sub itemAdd_Click(sender As Object, e As EventArgs) Handles itemAdd.Click
        ' Only the grid control's Name string is passed, not the control itself.
        LoadBillGrid(dgvData.Name)
    End Sub

    Private Sub itemSetup_Click(sender As Object, e As EventArgs) Handles itemSetup.Click
        ' The settings form is a default instance from My.Forms, so it is reused on each click.
        ' Passing Me makes this window its owner, and the call blocks until the dialog closes.
        My.Forms.frmSetting.ShowDialog(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form always disposes itself, even if releasing the
        ' component container throws.
        Try
            ' Owned components are released only on an explicit Dispose. When disposing is False,
            ' they are not touched.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
