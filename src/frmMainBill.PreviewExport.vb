' Exports the current bill's report document, either to a spreadsheet file the user picks or to
' one JPEG per page in a folder the user picks. Both handlers do nothing while the form is
' disabled. Both catch any exception and show its message in a warning box, storing the button
' pressed in YesNo. The image export also saves the chosen folder in VariableKey.KeyStorageFolder,
' so the folder dialog opens there next time.
Imports DevExpress.XtraEditors
Imports RoomPaymentLite.ConDate
Imports RoomPaymentLite.ClsMainBill
Imports RoomPaymentLite.clsUnitBill
Imports RoomPaymentLite.clsReportData
Imports RoomPaymentLite.clsRoomPriceForBill
Imports DataDynamics.ActiveReports.Export.Xls
Imports DataDynamics.ActiveReports.Export.Pdf
Imports System.IO
Imports RoomPaymentLite.clsElectricSetting
Imports RoomPaymentLite.clsShowDisPayment
Imports RoomPaymentLite.clsMoneyRoundPrice
Imports RoomPaymentLite.clsMainBillSetting

Partial Public Class frmMainBill
    Inherits XtraForm

    Private Sub SaveBillAsDocument(sender As System.Object, e As System.EventArgs)

        If Me.Enabled = False Then
            Exit Sub
        End If
        Try

            Dim dlg As New SaveFileDialog
            With dlg
                .DefaultExt = FileExtension.XLS
                .AddExtension = True
                .Filter = FileExtension.XLSorXLSX
                .CheckPathExists = True
                .OverwritePrompt = True
                .RestoreDirectory = True

            End With
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then


                ' Only PrintOption 0 writes the file. For any other value the chosen path is
                ' ignored and nothing is saved. After writing, Process.Start opens the file in the
                ' program associated with its extension.
                If PrintOption = 0 Then
                    Dim xls As New XlsExport
                    xls.Export(Me._currentBill.Document, dlg.FileName)
                    Process.Start(dlg.FileName)
                End If


            End If
        Catch ex As Exception
            YesNo = MessageBox.Show(ex.Message, MSG43, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
        End Try


    End Sub


    Private Sub ExportBillAsImages(sender As System.Object, e As System.EventArgs)

        If Me.Enabled = False Then
            Exit Sub
        End If
        ' The image export needs a rendered bill, so it stops quietly when none is loaded.
        If _currentBill Is Nothing Then
            Exit Sub

        End If

        Try
            Dim dlg As New FolderBrowserDialog
            Dim blImage As Bitmap
            Dim g As Graphics
            With dlg
                .Description = "Save Folder"
                .SelectedPath = VariableKey.KeyStorageFolder
            End With

            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim ts As Integer = 1
                Dim obj As DataDynamics.ActiveReports.Document.Document
                obj = _currentBill.Document

                ' The counter ts starts at 1, so a three-page bill gives image-from-doc1.jpg,
                ' image-from-doc2.jpg and image-from-doc3.jpg.
                For Each page As DataDynamics.ActiveReports.Document.Page In obj.Pages

                    'Convert Page to ImageFile
                    page.Units = DataDynamics.ActiveReports.Document.Units.Pixels

                    'Draw image from given page 
                    blImage = New Bitmap(page.Width, page.Height)
                    g = Graphics.FromImage(blImage)

                    ' Units are switched to pixels first, so the page's Width and Height are pixel
                    ' counts that match the bitmap size. Draw then renders the whole page onto it.
                    page.Draw(g, New Rectangle(0, 0, page.Width, page.Height))

                    Dim key As String = dlg.SelectedPath
                    ' Adds a trailing backslash only when it is missing, so "C:\Bills" becomes
                    ' "C:\Bills\" and "C:\" stays as it is.
                    If key.Substring(key.Length - 1, 1) <> "\" Then
                        key = key & "\"

                    End If
                    VariableKey.KeyStorageFolder = key

                    blImage.Save(key & "image-from-doc" & ts & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    ' A new Graphics and Bitmap are made for every page, so each pair is released
                    ' here once its page has been saved.
                    g.Dispose()
                    blImage.Dispose()
                    ts += 1

                Next

                'all done give user the output
                YesNo = MessageBox.Show(" File Saved. Open Folder ? ", CAPTION, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Only Yes opens the folder; No closes the prompt and does nothing else.
                Select Case YesNo
                    Case Windows.Forms.DialogResult.Yes
                        Process.Start(dlg.SelectedPath)
                End Select

            End If
        Catch ex As Exception
            YesNo = MessageBox.Show(ex.Message, MSG43, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
        End Try

    End Sub

End Class
