''' <summary>
''' The payment date and remark that the bill report prints.
''' </summary>
Public Class frmPayment

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
