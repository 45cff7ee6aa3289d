Public Class frmProcess

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmProcess_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Hide()
        MyBase.Dispose()
    End Sub

    Private Sub frmProcess_Closing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the user's own close is cancelled, and only while the progress runs; the timer's
        ' Close(), the owner's close and an application exit go through.
        e.Cancel = e.CloseReason = CloseReason.UserClosing AndAlso ProgressTimer.Enabled
    End Sub

    Private Sub frmProcess_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BringToFront()
        With ProgressBar
            .Minimum = 0
            .Maximum = 22
            .Value = 0
        End With
        ProgressTimer.Interval = 100
        ProgressTimer.Enabled = True
    End Sub

    Private Sub ProgressTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' Hides on the 22nd tick, about 2.2 seconds at 100 ms. iValue then reaches 22, still
        ' within Maximum.
        If iValue > 20 Then
            ProgressTimer.Enabled = False
            Hide()
            Close()
        End If
        iValue += 1
        ProgressBar.Value = iValue
    End Sub

    Dim iValue As Integer
End Class
