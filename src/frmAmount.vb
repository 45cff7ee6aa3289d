''' <summary>
''' Edits one amount of the bills grid: the caller puts it in cell, shows the window, and reads
''' cell back after it closes.
''' </summary>
Public Class frmAmount
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the amount in and out; after OK it is a Double, and after Cancel it is left as given.
    ''' </summary>
    Public cell As Object

    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtAmount.Location = New System.Drawing.Point(12, 12)
        Me.txtAmount.Size = New System.Drawing.Size(200, 20)
        Me.txtAmount.Name = "txtAmount"
        Me.btnOK.Location = New System.Drawing.Point(56, 44)
        Me.btnOK.Text = "OK"
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.Location = New System.Drawing.Point(137, 44)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(224, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtAmount, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmAmount"
        Me.Text = "Amount"
    End Sub

    Private Sub frmAmount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtAmount.Text = If(cell Is Nothing, "", cell.ToString())
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Val keeps only the leading number: "12abc" gives 12, and text without digits gives 0.
        cell = Val(txtAmount.Text)
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
