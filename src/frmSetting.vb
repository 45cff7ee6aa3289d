' Designer-generated half of a settings form: it declares the controls the form shows, a
' constructor that builds them through InitializeComponent, and disposal of the component
' container. The controls are text boxes with labels, check boxes, save and exit buttons, and QR
' code buttons beside a picture box. Four string fields and a stream are left for the form's other
' code to share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because each WithEvents field
    ''' stays Nothing until it creates and assigns the control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs when disposing the container throws,
        ' so the window handle is released in every case.
        Try
            ' disposing is False when this is reached from finalization, where managed objects may
            ' already be collected, so the container is touched only on an explicit Dispose call.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base form disposes its child controls and handle for both values of disposing.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtHeaderBill As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTaxID As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents chkWater As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWaterRate As System.Windows.Forms.TextBox
    Friend WithEvents txtElectricRate As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRoomRate As System.Windows.Forms.TextBox
    Friend WithEvents chkPrintWater As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintElectric As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFee2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFee1 As System.Windows.Forms.TextBox
    Friend WithEvents chkFee2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFee1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFee3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFee3 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtFee3Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFee2Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFee1Rate As System.Windows.Forms.TextBox
    Friend WithEvents chkPrintReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelQRCode As System.Windows.Forms.Button
    Friend WithEvents btnQRCode As System.Windows.Forms.Button
    Friend WithEvents picQRCode As System.Windows.Forms.PictureBox
    Friend WithEvents lblQRCode As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private, and each starts as Nothing until the form's
    ''' own code assigns it.
    ''' </summary>
    Dim _settingsFile As String
    Dim _storedText2 As String
    Dim _selectedFilePath As String
    Dim _currentPicturePath As String

    ''' <summary>
    ''' Like the fields above it, this stream starts as Nothing, so any code that reads or closes it
    ''' has to check that a stream was assigned first.
    ''' </summary>
    Private _pictureStream As IO.Stream
End Class
