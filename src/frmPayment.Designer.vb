Partial Class frmPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub InitializeComponent()
        Me.dtpPayDate = New System.Windows.Forms.DateTimePicker()
        Me.cboRemarkType = New System.Windows.Forms.ComboBox()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.dtpPayDate.Location = New System.Drawing.Point(12, 12)
        Me.dtpPayDate.Size = New System.Drawing.Size(200, 20)
        Me.dtpPayDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpPayDate.Name = "dtpPayDate"
        Me.cboRemarkType.Location = New System.Drawing.Point(12, 40)
        Me.cboRemarkType.Size = New System.Drawing.Size(200, 21)
        Me.cboRemarkType.Name = "cboRemarkType"
        Me.txtRemark.Location = New System.Drawing.Point(12, 68)
        Me.txtRemark.Size = New System.Drawing.Size(200, 20)
        Me.txtRemark.Name = "txtRemark"
        Me.btnOK.Location = New System.Drawing.Point(137, 96)
        Me.btnOK.Text = "OK"
        Me.btnOK.Name = "btnOK"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(224, 132)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtpPayDate, Me.cboRemarkType, Me.txtRemark, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmPayment"
        Me.Text = "Payment"
    End Sub

    Friend WithEvents dtpPayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboRemarkType As System.Windows.Forms.ComboBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
