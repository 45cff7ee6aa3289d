Imports RoomPaymentLite.Support

Module clsReport
    ''' <summary>
    ''' Gives a window the colours of the main window.
    ''' </summary>
    Public Sub TransTheme(frm As Form)
        frm.BackColor = ApplicationHost.Forms.MainForm.BackColor
        frm.ForeColor = ApplicationHost.Forms.MainForm.ForeColor
    End Sub
End Module
