Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents pcbUserHead As System.Windows.Forms.PictureBox
    Friend WithEvents chkEditData As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintBillReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyChecked As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyPaid As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyUnpaid As System.Windows.Forms.CheckBox
    Friend WithEvents chbReturnDateAtResponse As System.Windows.Forms.CheckBox
    Friend WithEvents chbDateProfile As System.Windows.Forms.CheckBox
    Friend WithEvents cboTimKiem As System.Windows.Forms.ComboBox
    Friend WithEvents nudValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents bindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents bindingNavigator1 As System.Windows.Forms.BindingNavigator

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MetroToolbar1 = New DevComponents.DotNetBar.Metro.MetroToolbar()
        Me.itemImportCSV = New DevComponents.DotNetBar.ButtonItem()
        Me.itemAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.itemEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.itemTransfer = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemSave = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemPrintAll = New DevComponents.DotNetBar.ButtonItem()
        Me.itemExportCSV = New DevComponents.DotNetBar.ButtonItem()
        Me.itemSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.itemAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.itemClose = New DevComponents.DotNetBar.ButtonItem()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me._components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbPaperSize = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTabAlign = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpDatePrint = New System.Windows.Forms.DateTimePicker()
        Me.chkPrintElectric = New System.Windows.Forms.CheckBox()
        Me.chkPrintWater = New System.Windows.Forms.CheckBox()
        Me.chkPrintCopy = New System.Windows.Forms.CheckBox()
        Me.chkPrintBillReport = New System.Windows.Forms.CheckBox()
        Me.chkEditData = New System.Windows.Forms.CheckBox()
        Me.chkApplyChecked = New System.Windows.Forms.CheckBox()
        Me.chkApplyPaid = New System.Windows.Forms.CheckBox()
        Me.chkApplyUnpaid = New System.Windows.Forms.CheckBox()
        Me.chbReturnDateAtResponse = New System.Windows.Forms.CheckBox()
        Me.chbDateProfile = New System.Windows.Forms.CheckBox()
        Me.cboTimKiem = New System.Windows.Forms.ComboBox()
        Me.nudValue = New System.Windows.Forms.NumericUpDown()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.pcbUserHead = New System.Windows.Forms.PictureBox()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvData = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.bindingSource1 = New System.Windows.Forms.BindingSource(Me._components)
        Me.bindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me._components)
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.statusBar = New DevComponents.DotNetBar.Bar()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.lblDB = New DevComponents.DotNetBar.LabelItem()
        Me.lblDeveloper = New DevComponents.DotNetBar.LabelItem()
        Me.lblHtml = New DevComponents.DotNetBar.LabelItem()
        Me.lblEmail = New DevComponents.DotNetBar.LabelItem()
        Me.SuspendLayout()
        '
        'MetroToolbar1
        '
        Me.MetroToolbar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MetroToolbar1.Name = "MetroToolbar1"
        Me.MetroToolbar1.Size = New System.Drawing.Size(1000, 32)
        Me.MetroToolbar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.itemImportCSV, Me.itemAdd, Me.itemEdit, Me.itemTransfer, Me.ItemSave, Me.ItemPrintAll, Me.itemExportCSV, Me.itemSetup, Me.itemAbout, Me.itemClose})
        Me.itemImportCSV.Name = "itemImportCSV"
        Me.itemImportCSV.Text = "Import text"
        Me.itemAdd.Name = "itemAdd"
        Me.itemAdd.Text = "Add"
        Me.itemEdit.Name = "itemEdit"
        Me.itemEdit.Text = "Refresh"
        Me.itemTransfer.Name = "itemTransfer"
        Me.itemTransfer.Text = "Next month"
        Me.ItemSave.Name = "ItemSave"
        Me.ItemSave.Text = "Save"
        Me.ItemPrintAll.Name = "ItemPrintAll"
        Me.ItemPrintAll.Text = "Print all"
        Me.itemExportCSV.Name = "itemExportCSV"
        Me.itemExportCSV.Text = "Export CSV"
        Me.itemSetup.Name = "itemSetup"
        Me.itemSetup.Text = "Settings"
        Me.itemAbout.Name = "itemAbout"
        Me.itemAbout.Text = "Help"
        Me.itemClose.Name = "itemClose"
        Me.itemClose.Text = "Close"
        '
        'File and period
        '
        Me.Label1.Location = New System.Drawing.Point(8, 42)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Data file"
        Me.txtFileName.Location = New System.Drawing.Point(70, 40)
        Me.txtFileName.Size = New System.Drawing.Size(330, 20)
        Me.txtFileName.Name = "txtFileName"
        Me.btnBrowse.Location = New System.Drawing.Point(404, 38)
        Me.btnBrowse.Size = New System.Drawing.Size(70, 24)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Text = "Open..."
        Me.Label3.Location = New System.Drawing.Point(484, 42)
        Me.Label3.Size = New System.Drawing.Size(45, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Month"
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(530, 40)
        Me.cmbMonth.Size = New System.Drawing.Size(90, 21)
        Me.cmbMonth.Name = "cmbMonth"
        Me.Label4.Location = New System.Drawing.Point(628, 42)
        Me.Label4.Size = New System.Drawing.Size(35, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Year"
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(664, 40)
        Me.cmbYear.Size = New System.Drawing.Size(70, 21)
        Me.cmbYear.Name = "cmbYear"
        Me.txtYear.Location = New System.Drawing.Point(738, 40)
        Me.txtYear.Size = New System.Drawing.Size(50, 20)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.ReadOnly = True
        Me.Label2.Location = New System.Drawing.Point(796, 42)
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.Name = "Label2"
        Me.Label5.Location = New System.Drawing.Point(895, 42)
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.Name = "Label5"
        Me.pcbUserHead.Location = New System.Drawing.Point(952, 68)
        Me.pcbUserHead.Size = New System.Drawing.Size(40, 40)
        Me.pcbUserHead.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcbUserHead.Name = "pcbUserHead"
        '
        'Print options
        '
        Me.Label7.Location = New System.Drawing.Point(8, 72)
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Paper"
        Me.cmbPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaperSize.Location = New System.Drawing.Point(70, 70)
        Me.cmbPaperSize.Size = New System.Drawing.Size(110, 21)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.Label6.Location = New System.Drawing.Point(188, 72)
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Tabs"
        Me.cmbTabAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTabAlign.Location = New System.Drawing.Point(230, 70)
        Me.cmbTabAlign.Size = New System.Drawing.Size(90, 21)
        Me.cmbTabAlign.Name = "cmbTabAlign"
        Me.Label8.Location = New System.Drawing.Point(328, 72)
        Me.Label8.Size = New System.Drawing.Size(65, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Print date"
        Me.dtpDatePrint.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDatePrint.Location = New System.Drawing.Point(394, 70)
        Me.dtpDatePrint.Size = New System.Drawing.Size(100, 20)
        Me.dtpDatePrint.Name = "dtpDatePrint"
        Me.cboTimKiem.Location = New System.Drawing.Point(502, 70)
        Me.cboTimKiem.Size = New System.Drawing.Size(100, 21)
        Me.cboTimKiem.Name = "cboTimKiem"
        Me.nudValue.Location = New System.Drawing.Point(606, 70)
        Me.nudValue.Size = New System.Drawing.Size(60, 20)
        Me.nudValue.Name = "nudValue"
        Me.btnMoveUp.Location = New System.Drawing.Point(674, 68)
        Me.btnMoveUp.Size = New System.Drawing.Size(70, 24)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Text = "Up"
        Me.btnMoveDown.Location = New System.Drawing.Point(748, 68)
        Me.btnMoveDown.Size = New System.Drawing.Size(70, 24)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Text = "Down"
        Me.LabelX1.Location = New System.Drawing.Point(826, 72)
        Me.LabelX1.Size = New System.Drawing.Size(120, 20)
        Me.LabelX1.Name = "LabelX1"
        Me.chkPrintElectric.Location = New System.Drawing.Point(8, 98)
        Me.chkPrintElectric.Size = New System.Drawing.Size(110, 20)
        Me.chkPrintElectric.Name = "chkPrintElectric"
        Me.chkPrintElectric.Text = "Electric index"
        Me.chkPrintWater.Location = New System.Drawing.Point(120, 98)
        Me.chkPrintWater.Size = New System.Drawing.Size(100, 20)
        Me.chkPrintWater.Name = "chkPrintWater"
        Me.chkPrintWater.Text = "Water index"
        Me.chkPrintCopy.Location = New System.Drawing.Point(222, 98)
        Me.chkPrintCopy.Size = New System.Drawing.Size(90, 20)
        Me.chkPrintCopy.Name = "chkPrintCopy"
        Me.chkPrintCopy.Text = "Original only"
        Me.chkPrintBillReport.Location = New System.Drawing.Point(314, 98)
        Me.chkPrintBillReport.Size = New System.Drawing.Size(90, 20)
        Me.chkPrintBillReport.Name = "chkPrintBillReport"
        Me.chkPrintBillReport.Text = "Print bill"
        Me.chkEditData.Location = New System.Drawing.Point(406, 98)
        Me.chkEditData.Size = New System.Drawing.Size(80, 20)
        Me.chkEditData.Name = "chkEditData"
        Me.chkEditData.Text = "Edit data"
        Me.chkApplyChecked.Location = New System.Drawing.Point(488, 98)
        Me.chkApplyChecked.Size = New System.Drawing.Size(80, 20)
        Me.chkApplyChecked.Name = "chkApplyChecked"
        Me.chkApplyChecked.Text = "Checked"
        Me.chkApplyPaid.Location = New System.Drawing.Point(570, 98)
        Me.chkApplyPaid.Size = New System.Drawing.Size(60, 20)
        Me.chkApplyPaid.Name = "chkApplyPaid"
        Me.chkApplyPaid.Text = "Paid"
        Me.chkApplyUnpaid.Location = New System.Drawing.Point(632, 98)
        Me.chkApplyUnpaid.Size = New System.Drawing.Size(70, 20)
        Me.chkApplyUnpaid.Name = "chkApplyUnpaid"
        Me.chkApplyUnpaid.Text = "Unpaid"
        Me.chbReturnDateAtResponse.Location = New System.Drawing.Point(704, 98)
        Me.chbReturnDateAtResponse.Size = New System.Drawing.Size(110, 20)
        Me.chbReturnDateAtResponse.Name = "chbReturnDateAtResponse"
        Me.chbReturnDateAtResponse.Text = "Return date"
        Me.chbDateProfile.Location = New System.Drawing.Point(816, 98)
        Me.chbDateProfile.Size = New System.Drawing.Size(110, 20)
        Me.chbDateProfile.Name = "chbDateProfile"
        Me.chbDateProfile.Text = "Date profile"
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 124)
        Me.SuperTabControl1.Size = New System.Drawing.Size(1000, 548)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvData)
        Me.SuperTabControlPanel1.Controls.Add(Me.bindingNavigator1)
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Name = "dgvData"
        Me.bindingNavigator1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bindingNavigator1.Name = "bindingNavigator1"
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Bills"
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        Me.SuperTabControlPanel2.Controls.Add(Me.Viewer1)
        Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Viewer1.Name = "Viewer1"
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Bill preview"
        Me.SuperTabControl1.SelectedTabIndex = 0
        '
        'statusBar
        '
        Me.statusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(1000, 24)
        Me.statusBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.LabelItem2, Me.LabelItem3, Me.LabelItem4, Me.LabelItem5, Me.lblDB, Me.lblDeveloper, Me.lblHtml, Me.lblEmail})
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "Calculator"
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem5.Name = "LabelItem5"
        Me.lblDB.Name = "lblDB"
        Me.lblDeveloper.Name = "lblDeveloper"
        Me.lblDeveloper.Text = "User guide"
        Me.lblHtml.Name = "lblHtml"
        Me.lblHtml.Text = "Release notes"
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Text = "Support"
        '
        'frmMainBill
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtFileName, Me.btnBrowse, Me.Label3, Me.cmbMonth, Me.Label4, Me.cmbYear, Me.txtYear, Me.Label2, Me.Label5, Me.pcbUserHead, Me.Label7, Me.cmbPaperSize, Me.Label6, Me.cmbTabAlign, Me.Label8, Me.dtpDatePrint, Me.cboTimKiem, Me.nudValue, Me.btnMoveUp, Me.btnMoveDown, Me.LabelX1, Me.chkPrintElectric, Me.chkPrintWater, Me.chkPrintCopy, Me.chkPrintBillReport, Me.chkEditData, Me.chkApplyChecked, Me.chkApplyPaid, Me.chkApplyUnpaid, Me.chbReturnDateAtResponse, Me.chbDateProfile})
        Me.Controls.Add(Me.statusBar)
        Me.Controls.Add(Me.MetroToolbar1)
        Me.KeyPreview = True
        Me.Name = "frmMainBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room bills"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
