' Routes this form's key presses to actions: F5 calls SaveSettings with the key event's sender and
' arguments, and F9 passes this form to TransTheme.
Imports RoomPaymentLite.clsReport
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents QrCodePictureBox As PictureBox
    Friend WithEvents QrCodeLabel As Label

    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim numkey As Keys = e.KeyCode
        ' Any other key falls through with no action.
        Select Case numkey
            Case Keys.F5
                Call SaveSettings(sender, e)
            Case Keys.F9
                Call TransTheme(Me)
        End Select
    End Sub

End Class
