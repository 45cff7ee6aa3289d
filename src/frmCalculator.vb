''' <summary>
''' A calculator: an arithmetic expression typed in the box is worked out by "=".
''' </summary>
Public Class frmCalculator
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtExpression As System.Windows.Forms.TextBox
    Friend WithEvents btnEquals As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.txtExpression = New System.Windows.Forms.TextBox()
        Me.btnEquals = New System.Windows.Forms.Button()
        Me.txtExpression.Location = New System.Drawing.Point(12, 12)
        Me.txtExpression.Size = New System.Drawing.Size(200, 20)
        Me.txtExpression.Name = "txtExpression"
        Me.btnEquals.Location = New System.Drawing.Point(137, 44)
        Me.btnEquals.Text = "="
        Me.btnEquals.Name = "btnEquals"
        Me.AcceptButton = Me.btnEquals
        Me.ClientSize = New System.Drawing.Size(224, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtExpression, Me.btnEquals})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmCalculator"
        Me.Text = "Calculator"
    End Sub

    Private Sub btnEquals_Click(sender As Object, e As EventArgs) Handles btnEquals.Click
        Try
            ' DataTable.Compute evaluates the text as a column expression, so "2+3*4" gives 14. A
            ' bad expression lands in the catch, and the typed text is kept.
            txtExpression.Text = CStr(New DataTable().Compute(txtExpression.Text, ""))
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
