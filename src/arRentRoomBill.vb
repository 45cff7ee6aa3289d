' Defines an ActiveReports layout for a room rent bill, split into a page header, a detail section
' and a page footer, each holding text boxes, labels, lines, a shape and a picture. The
' constructor builds the layout through InitializeComponent before any other member is used.
' SetParams only stores the month and year strings in instance fields, beside other per-instance
' fields and one shared field.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class arRentRoomBill
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' The three sections are private, so other code can only reach the layout through the Friend
    ''' controls declared below.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Friend access lets code in the same assembly set these controls' values. WithEvents lets
    ''' that code attach Handles clauses to their events.
    ''' </summary>
    Friend WithEvents txtOwner As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUnitPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtDesc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtQty As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtItem As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAmount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeaderBill As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTelephone As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxId As DataDynamics.ActiveReports.TextBox
    Friend WithEvents label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtCname As DataDynamics.ActiveReports.TextBox
    Friend WithEvents label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents label18 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtRoomNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateReciept As DataDynamics.ActiveReports.TextBox
    Friend WithEvents label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblRemark2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblRemark1 As DataDynamics.ActiveReports.Label
    Friend WithEvents label13 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Cross-section lines are drawn from a header section down to its footer, so they stay as one
    ''' continuous line however tall the detail section grows.
    ''' </summary>
    Friend WithEvents crossSectionLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents crossSectionLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents crossSectionLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents crossSectionLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Friend WithEvents lblThaiBaht As DataDynamics.ActiveReports.Label
    Friend WithEvents lblRemark3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblReceipt As DataDynamics.ActiveReports.Label
    Friend WithEvents lineReceipt As DataDynamics.ActiveReports.Line
    Friend WithEvents lblGrandTotoal As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrgCopy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents picQRCode As DataDynamics.ActiveReports.Picture

#Region "Variables"
    Dim _pageIndex As Integer
    Dim _amount As Double
    ''' <summary>
    ''' Being Shared, this one value is common to every arRentRoomBill object in the process, unlike
    ''' the instance fields around it.
    ''' </summary>
    Private Shared _instanceCount As Integer
    Dim _copyCount As Integer
    Dim _month As String
    Dim _year As String
#End Region

#Region "Constructors"
    ''' <summary>
    ''' InitializeComponent must run first because every control field above is Nothing until it is
    ''' created there.
    ''' </summary>
    Public Sub New()

        ' This call is necessary by the designer.
        InitializeComponent()

    End Sub
#End Region

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Nothing extra is released when disposing is True, so all cleanup is left to the base
        ' report.
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Keeps the month and year of the bills this report prints.
    ''' </summary>
    Public Sub SetParams(month As String, year As String)
        ' Both values are kept exactly as passed, with no parsing or checking, so Nothing or an
        ' empty string is stored unchanged.
        _month = month
        _year = year
    End Sub

End Class
