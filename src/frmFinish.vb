''' <summary>
''' Tells the user that a save is done.
''' </summary>
Public Class frmFinish
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblFinish As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblFinish = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblFinish.Location = New System.Drawing.Point(12, 12)
        Me.lblFinish.Size = New System.Drawing.Size(200, 24)
        Me.lblFinish.Text = "Saved."
        Me.lblFinish.Name = "lblFinish"
        Me.btnOK.Location = New System.Drawing.Point(137, 44)
        Me.btnOK.Text = "OK"
        Me.btnOK.Name = "btnOK"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(224, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFinish, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmFinish"
        Me.Text = "Finished"
    End Sub
End Class
