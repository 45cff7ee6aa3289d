Partial Public Class arRentRoomBill
	Inherits DataDynamics.ActiveReports.ActiveReport

#Region "ActiveReport Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arRentRoomBill))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.txtTitle = New DataDynamics.ActiveReports.TextBox()
        Me.txtTel = New DataDynamics.ActiveReports.TextBox()
        Me.txtAddress1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtAddress2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtMuniName = New DataDynamics.ActiveReports.TextBox()
        Me.lbl1 = New DataDynamics.ActiveReports.Label()
        Me.lbl2 = New DataDynamics.ActiveReports.Label()
        Me.lbl3 = New DataDynamics.ActiveReports.Label()
        Me.lbl4 = New DataDynamics.ActiveReports.Label()
        Me.lbl7 = New DataDynamics.ActiveReports.Label()
        Me.shape1 = New DataDynamics.ActiveReports.Shape()
        Me.shape2 = New DataDynamics.ActiveReports.Shape()
        Me.txtName = New DataDynamics.ActiveReports.TextBox()
        Me.lbl13 = New DataDynamics.ActiveReports.Label()
        Me.lbl12 = New DataDynamics.ActiveReports.Label()
        Me.txtCode = New DataDynamics.ActiveReports.TextBox()
        Me.lbl11 = New DataDynamics.ActiveReports.Label()
        Me.txtRoomNumber = New DataDynamics.ActiveReports.TextBox()
        Me.txtBegin = New DataDynamics.ActiveReports.TextBox()
        Me.lbl10 = New DataDynamics.ActiveReports.Label()
        Me.lbl9 = New DataDynamics.ActiveReports.Label()
        Me.lbl14 = New DataDynamics.ActiveReports.Label()
        Me.lbl15 = New DataDynamics.ActiveReports.Label()
        Me.lbl6 = New DataDynamics.ActiveReports.Label()
        Me.lbl16 = New DataDynamics.ActiveReports.Label()
        Me.crossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
        Me.cxline1 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.cxline2 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.cxline3 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.cxline4 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.line6 = New DataDynamics.ActiveReports.Line()
        Me.txtRepairs = New DataDynamics.ActiveReports.TextBox()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.txtOld1 = New DataDynamics.ActiveReports.TextBox()
        Me.line1 = New DataDynamics.ActiveReports.Line()
        Me.txtOld2 = New DataDynamics.ActiveReports.TextBox()
        Me.line2 = New DataDynamics.ActiveReports.Line()
        Me.txtRent = New DataDynamics.ActiveReports.TextBox()
        Me.txtNew = New DataDynamics.ActiveReports.TextBox()
        Me.txtCurr = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.lbl8 = New DataDynamics.ActiveReports.Label()
        Me.lbl17 = New DataDynamics.ActiveReports.Label()
        Me.txtLandDept = New DataDynamics.ActiveReports.TextBox()
        Me.lbl21 = New DataDynamics.ActiveReports.Label()
        Me.line8 = New DataDynamics.ActiveReports.Line()
        Me.lbl20 = New DataDynamics.ActiveReports.Label()
        Me.lbl22 = New DataDynamics.ActiveReports.Label()
        Me.lbl24 = New DataDynamics.ActiveReports.Label()
        Me.line10 = New DataDynamics.ActiveReports.Line()
        Me.lbl23 = New DataDynamics.ActiveReports.Label()
        Me.Picture1 = New DataDynamics.ActiveReports.Picture()
        Me.picLogo = New DataDynamics.ActiveReports.Picture()
        Me.txtHeaderLine2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtHeaderLine3 = New DataDynamics.ActiveReports.TextBox()
        Me.lbReceiptNo = New DataDynamics.ActiveReports.Label()
        Me.lblPayDate = New DataDynamics.ActiveReports.Label()
        Me.lblAmount = New DataDynamics.ActiveReports.Label()
        Me.txtAmountText = New DataDynamics.ActiveReports.TextBox()
        Me.lblRemark = New DataDynamics.ActiveReports.Label()
        Me.lblSignature = New DataDynamics.ActiveReports.Label()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMuniName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoomNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepairs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOld1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOld2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLandDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTitle, Me.txtTel, Me.txtAddress1, Me.txtAddress2, Me.txtMuniName, Me.lbl1, Me.lbl2, Me.lbl3, Me.lbl4, Me.lbl7, Me.shape1, Me.shape2, Me.txtName, Me.lbl13, Me.lbl12, Me.txtCode, Me.lbl11, Me.txtRoomNumber, Me.txtBegin, Me.lbl10, Me.lbl9, Me.lbl14, Me.lbl15, Me.lbl6, Me.lbl16, Me.crossSectionBox1, Me.cxline1, Me.cxline2, Me.cxline3, Me.cxline4, Me.line6, Me.txtRepairs})
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picLogo, Me.txtHeaderLine2, Me.txtHeaderLine3, Me.lbReceiptNo, Me.lblPayDate, Me.lblAmount, Me.txtAmountText, Me.lblRemark, Me.lblSignature})
        Me.PageHeader.Height = 9.541667!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtTitle
        '
        Me.txtTitle.Height = 0.1875!
        Me.txtTitle.Left = 1.8125!
        Me.txtTitle.MultiLine = False
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "font-size: 12pt; font-weight: bold; text-align: center; font-family: Microsoft Sa" &
    "ns Serif; text-decoration: underline; ddo-char-set: 186"
        Me.txtTitle.Text = "txtTitle"
        Me.txtTitle.Top = 0.4375!
        Me.txtTitle.Width = 4.6875!
        '
        'txtTel
        '
        Me.txtTel.Height = 0.2!
        Me.txtTel.Left = 1.8125!
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Style = "font-size: 11.25pt; text-align: center; ddo-char-set: 186"
        Me.txtTel.Text = "txtTel"
        Me.txtTel.Top = 0.1875!
        Me.txtTel.Width = 4.6875!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.1875!
        Me.txtAddress1.Left = 1.8125!
        Me.txtAddress1.MultiLine = False
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "font-size: 11.25pt; text-align: center; ddo-char-set: 186"
        Me.txtAddress1.Text = "txtAddress1"
        Me.txtAddress1.Top = 0.0!
        Me.txtAddress1.Width = 4.6875!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.1875!
        Me.txtAddress2.Left = 1.8125!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 11.25pt; text-align: center; ddo-char-set: 186"
        Me.txtAddress2.Text = "Field7"
        Me.txtAddress2.Top = 0.125!
        Me.txtAddress2.Width = 4.6875!
        '
        'txtMuniName
        '
        Me.txtMuniName.Height = 0.1875!
        Me.txtMuniName.Left = 1.8125!
        Me.txtMuniName.Name = "txtMuniName"
        Me.txtMuniName.Style = "font-size: 11.25pt; text-align: center; ddo-char-set: 186"
        Me.txtMuniName.Text = "Field5"
        Me.txtMuniName.Top = 0.3125!
        Me.txtMuniName.Width = 4.6875!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.1875!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 3.0!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl1.Text = "ПРИМЉИВАЧ:"
        Me.lbl1.Top = 1.0625!
        Me.lbl1.Width = 1.0!
        '
        'lbl2
        '
        Me.lbl2.Height = 0.1875!
        Me.lbl2.HyperLink = Nothing
        Me.lbl2.Left = 3.0!
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl2.Text = "КОЈИ КОРИСТИ:"
        Me.lbl2.Top = 1.25!
        Me.lbl2.Width = 1.0!
        '
        'lbl3
        '
        Me.lbl3.Height = 0.1875!
        Me.lbl3.HyperLink = Nothing
        Me.lbl3.Left = 5.0625!
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl3.Text = "ШИФРА:"
        Me.lbl3.Top = 1.0625!
        Me.lbl3.Width = 0.8125!
        '
        'lbl4
        '
        Me.lbl4.Height = 0.1875!
        Me.lbl4.HyperLink = Nothing
        Me.lbl4.Left = 3.0!
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl4.Text = "БРОЈ  СТАНА:"
        Me.lbl4.Top = 1.4375!
        Me.lbl4.Width = 1.0!
        '
        'lbl7
        '
        Me.lbl7.Height = 0.1875!
        Me.lbl7.HyperLink = Nothing
        Me.lbl7.Left = 3.0!
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl7.Text = "ЈМБГ:"
        Me.lbl7.Top = 1.6875!
        Me.lbl7.Width = 1.0!
        '
        'shape1
        '
        Me.shape1.Height = 0.19!
        Me.shape1.Left = 2.625!
        Me.shape1.Name = "shape1"
        Me.shape1.RoundingRadius = 9.999999!
        Me.shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shape1.Top = 1.0625!
        Me.shape1.Width = 5.625!
        '
        'shape2
        '
        Me.shape2.Height = 0.19!
        Me.shape2.Left = 2.625!
        Me.shape2.Name = "shape2"
        Me.shape2.RoundingRadius = 9.999999!
        Me.shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.shape2.Top = 1.6875!
        Me.shape2.Width = 5.625!
        '
        'txtName
        '
        Me.txtName.Height = 0.16!
        Me.txtName.Left = 4.3125!
        Me.txtName.MultiLine = False
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtName.Text = "txtName"
        Me.txtName.Top = 1.25!
        Me.txtName.Width = 3.8125!
        '
        'lbl13
        '
        Me.lbl13.Height = 0.1875!
        Me.lbl13.HyperLink = Nothing
        Me.lbl13.Left = 0.4375!
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; text-d" &
    "ecoration: underline; ddo-char-set: 186"
        Me.lbl13.Text = "Година за коју се врши наплата:"
        Me.lbl13.Top = 2.375!
        Me.lbl13.Width = 2.75!
        '
        'lbl12
        '
        Me.lbl12.Height = 0.1875!
        Me.lbl12.HyperLink = Nothing
        Me.lbl12.Left = 3.1875!
        Me.lbl12.MultiLine = False
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl12.Text = "ГРАДСКА ОПШТИНА:"
        Me.lbl12.Top = 0.625!
        Me.lbl12.Width = 1.25!
        '
        'txtCode
        '
        Me.txtCode.Height = 0.21875!
        Me.txtCode.Left = 5.625!
        Me.txtCode.MultiLine = False
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "font-size: 10pt; font-weight: ; font-family: Microsoft Sans Serif; ddo-char-set:" &
    " 186"
        Me.txtCode.Text = "txtCode"
        Me.txtCode.Top = 1.0625!
        Me.txtCode.Width = 2.5!
        '
        'lbl11
        '
        Me.lbl11.Height = 0.1875!
        Me.lbl11.HyperLink = Nothing
        Me.lbl11.Left = 4.375!
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-ch" &
    "arset: 186"
        Me.lbl11.Text = "ЗА пОСЛОВНИ ПРОСТОР"
        Me.lbl11.Top = 2.375!
        Me.lbl11.Width = 1.5625!
        '
        'txtRoomNumber
        '
        Me.txtRoomNumber.Height = 0.19!
        Me.txtRoomNumber.Left = 4.0!
        Me.txtRoomNumber.MultiLine = False
        Me.txtRoomNumber.Name = "txtRoomNumber"
        Me.txtRoomNumber.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.txtRoomNumber.Text = "txtRoomNumber"
        Me.txtRoomNumber.Top = 1.4375!
        Me.txtRoomNumber.Width = 0.5625!
        '
        'txtBegin
        '
        Me.txtBegin.Height = 0.19!
        Me.txtBegin.Left = 3.875!
        Me.txtBegin.MultiLine = False
        Me.txtBegin.Name = "txtBegin"
        Me.txtBegin.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.txtBegin.Text = "txtBegin"
        Me.txtBegin.Top = 2.375!
        Me.txtBegin.Width = 0.4375!
        '
        'lbl10
        '
        Me.lbl10.Height = 0.1875!
        Me.lbl10.HyperLink = Nothing
        Me.lbl10.Left = 3.1875!
        Me.lbl10.MultiLine = False
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl10.Text = "ДАТУМ:"
        Me.lbl10.Top = 0.8125!
        Me.lbl10.Width = 1.0!
        '
        'lbl9
        '
        Me.lbl9.Height = 0.1875!
        Me.lbl9.HyperLink = Nothing
        Me.lbl9.Left = 5.0625!
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl9.Text = "ИЗНОС ЗА УПЛАТУ (дин) / EUR:"
        Me.lbl9.Top = 0.8125!
        Me.lbl9.Width = 1.8125!
        '
        'lbl14
        '
        Me.lbl14.Height = 0.1875!
        Me.lbl14.HyperLink = Nothing
        Me.lbl14.Left = 0.4375!
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; text-d" &
    "ecoration: underline; ddo-char-set: 186"
        Me.lbl14.Text = "Стара станарина до"
        Me.lbl14.Top = 2.6875!
        Me.lbl14.Width = 1.3125!
        '
        'lbl15
        '
        Me.lbl15.Height = 0.1875!
        Me.lbl15.HyperLink = Nothing
        Me.lbl15.Left = 1.75!
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; text-d" &
    "ecoration: underline; ddo-char-set: 186"
        Me.lbl15.Text = "Нова станарина од"
        Me.lbl15.Top = 2.6875!
        Me.lbl15.Width = 1.4375!
        '
        'lbl6
        '
        Me.lbl6.Height = 0.1875!
        Me.lbl6.HyperLink = Nothing
        Me.lbl6.Left = 3.25!
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; text-d" &
    "ecoration: underline; ddo-char-set: 186"
        Me.lbl6.Text = "Текућа корекција до"
        Me.lbl6.Top = 2.6875!
        Me.lbl6.Width = 1.5!
        '
        'lbl16
        '
        Me.lbl16.Height = 0.1875!
        Me.lbl16.HyperLink = Nothing
        Me.lbl16.Left = 4.75!
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Style = "font-size: 11.25pt; font-weight: bold; font-family: Microsoft Sans Serif; text-d" &
    "ecoration: underline; ddo-char-set: 186"
        Me.lbl16.Text = "Текуће поправке "
        Me.lbl16.Top = 2.6875!
        Me.lbl16.Width = 1.1875!
        '
        'crossSectionBox1
        '
        Me.crossSectionBox1.Bottom = 0.0!
        Me.crossSectionBox1.Left = 0.5625!
        Me.crossSectionBox1.LineWeight = 1.0!
        Me.crossSectionBox1.Name = "crossSectionBox1"
        Me.crossSectionBox1.Radius = 0
        Me.crossSectionBox1.Right = 5.5!
        Me.crossSectionBox1.Top = 2.6875!
        '
        'cxline1
        '
        Me.cxline1.Bottom = 0.0!
        Me.cxline1.Left = 1.875!
        Me.cxline1.LineWeight = 1.0!
        Me.cxline1.Name = "cxline1"
        Me.cxline1.Top = 2.6875!
        '
        'cxline2
        '
        Me.cxline2.Bottom = 0.0!
        Me.cxline2.Left = 2.78125!
        Me.cxline2.LineWeight = 1.0!
        Me.cxline2.Name = "cxline2"
        Me.cxline2.Top = 2.6875!
        '
        'cxline3
        '
        Me.cxline3.Bottom = 0.0!
        Me.cxline3.Left = 3.75!
        Me.cxline3.LineWeight = 1.0!
        Me.cxline3.Name = "cxline3"
        Me.cxline3.Top = 2.6875!
        '
        'cxline4
        '
        Me.cxline4.Bottom = 0.0!
        Me.cxline4.Left = 4.625!
        Me.cxline4.LineWeight = 1.0!
        Me.cxline4.Name = "cxline4"
        Me.cxline4.Top = 2.6875!
        '
        'line6
        '
        Me.line6.Height = 0.0!
        Me.line6.Left = 0.0!
        Me.line6.LineWeight = 1.0!
        Me.line6.Name = "line6"
        Me.line6.Top = 8.5625!
        Me.line6.Width = 1.875!
        Me.line6.X1 = 0.0!
        Me.line6.X2 = 1.875!
        Me.line6.Y1 = 8.5625!
        Me.line6.Y2 = 8.5625!
        '
        'txtRepairs
        '
        Me.txtRepairs.Height = 0.19!
        Me.txtRepairs.Left = 4.9375!
        Me.txtRepairs.MultiLine = False
        Me.txtRepairs.Name = "txtRepairs"
        Me.txtRepairs.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtRepairs.Text = "0.00"
        Me.txtRepairs.Top = 2.875!
        Me.txtRepairs.Width = 0.96875!
        '
        'picLogo
        '
        Me.picLogo.Height = 0.5625!
        Me.picLogo.Left = 0.0!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Top = 0.0!
        Me.picLogo.Width = 1.75!
        '
        'txtHeaderLine2
        '
        Me.txtHeaderLine2.Height = 0.1875!
        Me.txtHeaderLine2.Left = 0.0!
        Me.txtHeaderLine2.Name = "txtHeaderLine2"
        Me.txtHeaderLine2.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtHeaderLine2.Text = ""
        Me.txtHeaderLine2.Top = 0.625!
        Me.txtHeaderLine2.Width = 2.5!
        '
        'txtHeaderLine3
        '
        Me.txtHeaderLine3.Height = 0.1875!
        Me.txtHeaderLine3.Left = 0.0!
        Me.txtHeaderLine3.Name = "txtHeaderLine3"
        Me.txtHeaderLine3.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtHeaderLine3.Text = ""
        Me.txtHeaderLine3.Top = 0.8125!
        Me.txtHeaderLine3.Width = 2.5!
        '
        'lbReceiptNo
        '
        Me.lbReceiptNo.Height = 0.1875!
        Me.lbReceiptNo.Left = 0.0!
        Me.lbReceiptNo.Name = "lbReceiptNo"
        Me.lbReceiptNo.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.lbReceiptNo.Text = ""
        Me.lbReceiptNo.Top = 1.0625!
        Me.lbReceiptNo.Width = 2.5!
        '
        'lblPayDate
        '
        Me.lblPayDate.Height = 0.1875!
        Me.lblPayDate.Left = 4.1875!
        Me.lblPayDate.Name = "lblPayDate"
        Me.lblPayDate.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.lblPayDate.Text = ""
        Me.lblPayDate.Top = 0.8125!
        Me.lblPayDate.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.Left = 6.875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.lblAmount.Text = ""
        Me.lblAmount.Top = 0.8125!
        Me.lblAmount.Width = 0.5!
        '
        'txtAmountText
        '
        Me.txtAmountText.Height = 0.1875!
        Me.txtAmountText.Left = 0.4375!
        Me.txtAmountText.Name = "txtAmountText"
        Me.txtAmountText.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtAmountText.Text = ""
        Me.txtAmountText.Top = 2.0625!
        Me.txtAmountText.Width = 5.0!
        '
        'lblRemark
        '
        Me.lblRemark.Height = 0.1875!
        Me.lblRemark.Left = 0.0!
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.lblRemark.Text = ""
        Me.lblRemark.Top = 1.25!
        Me.lblRemark.Width = 2.5!
        '
        'lblSignature
        '
        Me.lblSignature.Height = 0.1875!
        Me.lblSignature.Left = 0.0!
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.lblSignature.Text = ""
        Me.lblSignature.Top = 8.625!
        Me.lblSignature.Width = 1.875!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtOld1, Me.line1, Me.txtOld2, Me.line2, Me.txtRent, Me.txtNew, Me.txtCurr})
        Me.Detail1.Height = 0.21875!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'txtOld1
        '
        Me.txtOld1.CanGrow = False
        Me.txtOld1.CanShrink = True
        Me.txtOld1.Height = 0.19!
        Me.txtOld1.Left = 0.5625!
        Me.txtOld1.Name = "txtOld1"
        Me.txtOld1.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtOld1.Text = "txtOld1"
        Me.txtOld1.Top = 0.0!
        Me.txtOld1.Width = 0.9375!
        '
        'line1
        '
        Me.line1.Height = 0.0!
        Me.line1.Left = 0.0!
        Me.line1.LineWeight = 1.0!
        Me.line1.Name = "line1"
        Me.line1.Top = 0.21875!
        Me.line1.Width = 1.875!
        Me.line1.X1 = 0.0!
        Me.line1.X2 = 1.875!
        Me.line1.Y1 = 0.21875!
        Me.line1.Y2 = 0.21875!
        '
        'txtOld2
        '
        Me.txtOld2.CanGrow = False
        Me.txtOld2.CanShrink = True
        Me.txtOld2.Height = 0.19!
        Me.txtOld2.Left = 1.875!
        Me.txtOld2.Name = "txtOld2"
        Me.txtOld2.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtOld2.Text = "txtOld2"
        Me.txtOld2.Top = 0.0!
        Me.txtOld2.Width = 0.90625!
        '
        'line2
        '
        Me.line2.Height = 0.0!
        Me.line2.Left = 0.0!
        Me.line2.LineWeight = 1.0!
        Me.line2.Name = "line2"
        Me.line2.Top = 0.21875!
        Me.line2.Width = 2.78125!
        Me.line2.X1 = 0.0!
        Me.line2.X2 = 2.78125!
        Me.line2.Y1 = 0.21875!
        Me.line2.Y2 = 0.21875!
        '
        'txtRent
        '
        Me.txtRent.CanGrow = False
        Me.txtRent.CanShrink = True
        Me.txtRent.Height = 0.19!
        Me.txtRent.Left = 2.78125!
        Me.txtRent.Name = "txtRent"
        Me.txtRent.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtRent.Text = "txtRent"
        Me.txtRent.Top = 0.0!
        Me.txtRent.Width = 0.96875!
        '
        'txtNew
        '
        Me.txtNew.CanGrow = False
        Me.txtNew.CanShrink = True
        Me.txtNew.Height = 0.19!
        Me.txtNew.Left = 3.75!
        Me.txtNew.MultiLine = False
        Me.txtNew.Name = "txtNew"
        Me.txtNew.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtNew.Text = "txtNew"
        Me.txtNew.Top = 0.0!
        Me.txtNew.Width = 0.875!
        '
        'txtCurr
        '
        Me.txtCurr.CanGrow = False
        Me.txtCurr.CanShrink = True
        Me.txtCurr.Height = 0.19!
        Me.txtCurr.Left = 4.625!
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Style = "font-size: 10pt; ddo-char-set: 186"
        Me.txtCurr.Text = "txtCurr"
        Me.txtCurr.Top = 0.0!
        Me.txtCurr.Width = 0.875!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lbl8, Me.txtLandDept, Me.line8, Me.lbl23, Me.Picture1, Me.lbl21, Me.lbl17, Me.lbl22, Me.lbl20, Me.lbl24, Me.line10})
        Me.PageFooter.Height = 0.9375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lbl8
        '
        Me.lbl8.Height = 0.1875!
        Me.lbl8.HyperLink = Nothing
        Me.lbl8.Left = 3.9375!
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl8.Text = "ОДЕЉЕЊЕ ЗА ИМОВИНСКО"
        Me.lbl8.Top = 0.125!
        Me.lbl8.Width = 1.58!
        '
        'lbl17
        '
        Me.lbl17.Height = 0.1875!
        Me.lbl17.HyperLink = Nothing
        Me.lbl17.Left = 3.9375!
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl17.Text = "lbl17"
        Me.lbl17.Top = 0.28125!
        Me.lbl17.Width = 1.5625!
        '
        'txtLandDept
        '
        Me.txtLandDept.CanGrow = False
        Me.txtLandDept.Height = 0.19!
        Me.txtLandDept.Left = 2.5!
        Me.txtLandDept.MultiLine = False
        Me.txtLandDept.Name = "txtLandDept"
        Me.txtLandDept.Style = "font-size: 10pt"
        Me.txtLandDept.Text = "txtLandDept"
        Me.txtLandDept.Top = 0.1875!
        Me.txtLandDept.Width = 1.28125!
        '
        'lbl21
        '
        Me.lbl21.Height = 0.21875!
        Me.lbl21.HyperLink = Nothing
        Me.lbl21.Left = 0.25!
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Style = "font-size: 9pt; font-family: Microsoft Sans Serif; font-style: italic; ddo-char-s" &
    "et: 1; kerning-adjustment: 1"
        Me.lbl21.Text = "lbl21"
        Me.lbl21.Top = 0.71875!
        Me.lbl21.Width = 7.09375!
        '
        'line8
        '
        Me.line8.Height = 0.0!
        Me.line8.Left = 0.0!
        Me.line8.LineWeight = 1.0!
        Me.line8.Name = "line8"
        Me.line8.Top = 0.71875!
        Me.line8.Width = 7.34375!
        Me.line8.X1 = 0.0!
        Me.line8.X2 = 7.34375!
        Me.line8.Y1 = 0.71875!
        Me.line8.Y2 = 0.71875!
        '
        'lbl20
        '
        Me.lbl20.Height = 0.1875!
        Me.lbl20.HyperLink = Nothing
        Me.lbl20.Left = 5.0!
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl20.Text = "lbl20"
        Me.lbl20.Top = 2.875!
        Me.lbl20.Width = 1.0625!
        '
        'lbl22
        '
        Me.lbl22.Height = 0.1875!
        Me.lbl22.HyperLink = Nothing
        Me.lbl22.Left = 2.75!
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl22.Text = "lbl22"
        Me.lbl22.Top = 3.1875!
        Me.lbl22.Width = 1.0!
        '
        'lbl24
        '
        Me.lbl24.Height = 0.1875!
        Me.lbl24.HyperLink = Nothing
        Me.lbl24.Left = 4.6875!
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl24.Text = "УПЛАЋЕН ИЗНОС:"
        Me.lbl24.Top = 3.1875!
        Me.lbl24.Width = 1.3125!
        '
        'line10
        '
        Me.line10.Height = 0.0!
        Me.line10.Left = 1.8125!
        Me.line10.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.line10.LineWeight = 1.0!
        Me.line10.Name = "line10"
        Me.line10.Top = 8.9375!
        Me.line10.Width = 0.8125!
        Me.line10.X1 = 1.8125!
        Me.line10.X2 = 2.625!
        Me.line10.Y1 = 8.9375!
        Me.line10.Y2 = 8.9375!
        '
        'lbl23
        '
        Me.lbl23.Height = 0.1875!
        Me.lbl23.HyperLink = Nothing
        Me.lbl23.Left = 2.75!
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Style = "font-size: 10.5pt; font-weight: bold; font-family: Microsoft Sans Serif; ddo-cha" &
    "r-set: 186"
        Me.lbl23.Text = "II КВАРТАЛ:"
        Me.lbl23.Top = 3.5!
        Me.lbl23.Width = 1.0!
        '
        'Picture1
        '
        Me.Picture1.Height = 6.9375!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.Image"), System.IO.Stream)
        Me.Picture1.Left = 0.6875!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Picture1.Top = 0.125!
        Me.Picture1.Width = 6.875!
        '
        'arRentRoomBill
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 10.5!
        Me.PrintWidth = 7.385417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 1" &
            "0pt; font-family: ""Times New Roman""; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("ddo-char-set: 204; font-weight: bold; font-size: 10pt; color: Black; font-" &
            "family: ""Times New Roman""", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt", "Heading3", "Normal"))
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMuniName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoomNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBegin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepairs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOld1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOld2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLandDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

    Friend WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Friend WithEvents txtTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTel As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMuniName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbl1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl7 As DataDynamics.ActiveReports.Label
    Friend WithEvents shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbl13 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbl11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtRoomNumber As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBegin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbl10 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl14 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl15 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl16 As DataDynamics.ActiveReports.Label
    Friend WithEvents crossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
    Friend WithEvents cxline1 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents cxline2 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents cxline3 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents cxline4 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtRepairs As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOld1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtOld2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtRent As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNew As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCurr As DataDynamics.ActiveReports.TextBox
    Friend WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lbl8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl17 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtLandDept As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbl21 As DataDynamics.ActiveReports.Label
    Friend WithEvents line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents lbl20 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl22 As DataDynamics.ActiveReports.Label
    Friend WithEvents lbl24 As DataDynamics.ActiveReports.Label
    Friend WithEvents line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents lbl23 As DataDynamics.ActiveReports.Label
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents picLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtHeaderLine2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeaderLine3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lbReceiptNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPayDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAmount As DataDynamics.ActiveReports.Label
    Friend WithEvents txtAmountText As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblRemark As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSignature As DataDynamics.ActiveReports.Label
End Class
