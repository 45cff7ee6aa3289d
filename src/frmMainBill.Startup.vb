' Sets up the main billing form when it loads and handles its closing and keyboard shortcuts.
' LoadBillForm sets the font, title and combo lists, then builds the bill grid, refreshes the
' form, fills the period selectors, extends the viewer toolbar and calls SetupBusiness, in that
' order. FillPeriodItems builds the month and year lists from the current date and sets two
' checkboxes from settings flags. ConfigureToolbar attaches three export buttons to the report
' viewer. Every literal text and number here is looked up by offset in StringResourceTable or
' EmbeddedResource, so behaviour changes belong in those resources.
Imports System.IO
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ConfirmClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The dialog result is narrowed to Byte and compared with a value read from the resources.
        ' The buttons, icon and default button also come from the resources.
        Dim answer As Byte = CByte(MessageBox.Show(StringResourceTable.ReadString(5637), StringResourceTable.ReadString(5716), CType(EmbeddedResource.ReadInt32(4568), MessageBoxButtons), CType(EmbeddedResource.ReadInt32(4572), MessageBoxIcon), CType(EmbeddedResource.ReadInt32(4576), MessageBoxDefaultButton)))
        ' On the matching answer the form is disposed, finalization is suppressed and the
        ' application exits. Any other answer sets e.Cancel from a resource flag, and that flag
        ' decides whether closing is stopped.
        If answer = EmbeddedResource.ReadInt32(4580) Then
            ObjectDisposer.Invoke(Me)
            FinalizeSuppressor.Invoke(Me)
            ApplicationExiter.Invoke()
        Else
            e.Cancel = EmbeddedResource.ReadInt32(4584) <> 0
        End If
    End Sub

    Private Sub HandleShortcutKeys(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key codes are made relative to a base read from the resources, so the cases are offsets
        ' from that key. A key at base+4, for example, generates room bills. Keys at any other
        ' offset do nothing.
        Select Case CInt(e.KeyCode) - EmbeddedResource.ReadInt32(4588)
            Case 0
                LoadBillGrid(StringResourceTable.ReadString(5545))
            Case 2
                RemoveCurrentRow(StringResourceTable.ReadString(5580))
            Case 4
                GenerateRoomBills(sender, e)
            Case 5
                ' The KeyEventArgs is passed on as the EventArgs of a click-style handler.
                ExportBillToSqlite(sender, e)
            Case 7
                FormRefresher.Invoke(Me)
        End Select

    End Sub

    Private Sub LoadBillForm(sender As Object, e As EventArgs) Handles MyBase.Load
        MainFormFontSetter.Invoke(New Font(StringResourceTable.ReadString(854), EmbeddedResource.ReadSingle(4592), CType(EmbeddedResource.ReadInt32(4596), FontStyle), CType(EmbeddedResource.ReadInt32(4600), GraphicsUnit), CByte(EmbeddedResource.ReadInt32(4604))))
        ' The title joins three parts: a prefix, a slice of the product version whose start and
        ' length come from the resources, and a suffix.
        FormTextSetter.Apply(Me, ThreeStringConcatenator.Invoke(StringResourceTable.ReadString(5755), MidTextTaker.Invoke(ProductVersionGetter.Invoke(), EmbeddedResource.ReadInt32(4608), EmbeddedResource.ReadInt32(4612)), StringResourceTable.ReadString(5891)))
        PictureBoxImageSetter.InvokeInstance(pcbUserHead, InformationIconImageFactory.Invoke())
        WindowState = CType(EmbeddedResource.ReadInt32(4616), FormWindowState)
        Me.cmbPaperSize.Items.Add(StringResourceTable.ReadString(5926))
        Me.cmbPaperSize.Items.Add(StringResourceTable.ReadString(5963))

        With Me.cmbTabAlign
            .Items.Add(StringResourceTable.ReadString(6020))
            .Items.Add(StringResourceTable.ReadString(6025))
            .Items.Add(StringResourceTable.ReadString(6034))
            .Items.Add(StringResourceTable.ReadString(6043))
        End With

        ' The grid is initialized before the refresh and the remaining setup. SetupBusiness runs
        ' last, after dtpDatePrint is set, so it sees every control already filled.
        InitializeBillGrid()
        FormRefresher.Invoke(Me)
        FillPeriodItems()
        ConfigureToolbar()
        Me.dtpDatePrint.Value = DateTime.Now
        SetupBusiness()

    End Sub


    Private Sub FillPeriodItems()
        Dim baseYear As Integer
        Me.cmbMonth.Items.Clear()
        Dim year As Integer
        With Me.cmbMonth
            .Items.Add(StringResourceTable.ReadString(6050))
            .Items.Add(StringResourceTable.ReadString(6063))
            .Items.Add(StringResourceTable.ReadString(6084))
            .Items.Add(StringResourceTable.ReadString(6097))
            .Items.Add(StringResourceTable.ReadString(6110))
            .Items.Add(StringResourceTable.ReadString(6125))
            .Items.Add(StringResourceTable.ReadString(6142))
            .Items.Add(StringResourceTable.ReadString(6157))
            .Items.Add(StringResourceTable.ReadString(6172))
            .Items.Add(StringResourceTable.ReadString(6187))
            .Items.Add(StringResourceTable.ReadString(6200))
            .Items.Add(StringResourceTable.ReadString(6219))
        End With

        ' DateTime.Now.Month runs from 1 to 12, and subtracting the resource offset maps it onto
        ' the twelve month items added above.
        Me.cmbMonth.SelectedIndex = DateTime.Now.Month - EmbeddedResource.ReadInt32(4620)
        Me.cmbYear.Items.Clear()

        ' Below a threshold year the base year is shifted by an offset. The list then spans the
        ' base year minus one offset to plus another, using a resource step.
        If DateTime.Now.Year < EmbeddedResource.ReadInt32(4624) Then
            baseYear = DateTime.Now.Year + EmbeddedResource.ReadInt32(4628)
        Else
            baseYear = DateTime.Now.Year
        End If

        For year = baseYear - EmbeddedResource.ReadInt32(4632) To baseYear + EmbeddedResource.ReadInt32(4636) Step EmbeddedResource.ReadInt32(4640)
            With Me.cmbYear
                .Items.Add(year)
            End With
        Next

        ' This repeats the year test from above but reads separate offsets for the selection and
        ' the text box. Those values must stay consistent with the range above, or the selected
        ' year will not be in the list.
        If DateTime.Now.Year < EmbeddedResource.ReadInt32(4644) Then
            Me.cmbYear.SelectedItem = DateTime.Now.Year + EmbeddedResource.ReadInt32(4648)
            Me.txtYear.Text = CStr(DateTime.Now.Year + EmbeddedResource.ReadInt32(4652))
        Else
            Me.cmbYear.SelectedItem = DateTime.Now.Year
            Me.txtYear.Text = CStr(DateTime.Now.Year)
        End If

        ' Each branch reads its own resource flag, so the checkbox state depends on both the
        ' setting and the resource.
        If SettingsModule.Settings.ChangeProfile Then
            chbReturnDateAtResponse.Checked = EmbeddedResource.ReadInt32(4656) <> 0
        Else
            chbReturnDateAtResponse.Checked = EmbeddedResource.ReadInt32(4660) <> 0
        End If
        If SettingsModule.Settings.ProfileDate Then
            chbDateProfile.Checked = EmbeddedResource.ReadInt32(4664) <> 0
        Else
            chbDateProfile.Checked = EmbeddedResource.ReadInt32(4668) <> 0
        End If
    End Sub

    Private Sub ConfigureToolbar()
        ' One built-in viewer toolbar item is removed by a resource index before the new buttons
        ' are appended, so the index refers to the viewer's original layout.
        Viewer1.Toolbar.ToolStrip.Items.RemoveAt(EmbeddedResource.ReadInt32(4672))
        Dim btnImages As ToolStripButton
        Dim btnPdf As ToolStripButton = New ToolStripButton(StringResourceTable.ReadString(6234))
        Viewer1.Toolbar.ToolStrip.Items.Add(btnPdf)
        Dim btnSave As ToolStripButton
        ' The icon is loaded only when the file exists in ImportContext.AppFolder; otherwise the
        ' button shows text only. Image.FromFile keeps the file open while the image lives.
        If File.Exists(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6263))) Then btnPdf.Image = Image.FromFile(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6263)))
        AddHandler btnPdf.Click, AddressOf ExportBillToPdf
        btnSave = New ToolStripButton(StringResourceTable.ReadString(6286))
        Viewer1.Toolbar.ToolStrip.Items.Add(btnSave)
        If File.Exists(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6315))) Then btnSave.Image = Image.FromFile(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6315)))
        AddHandler btnSave.Click, AddressOf SaveBillAsDocument
        btnImages = New ToolStripButton(StringResourceTable.ReadString(6338))
        Viewer1.Toolbar.ToolStrip.Items.Add(btnImages)
        If File.Exists(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6367))) Then btnImages.Image = Image.FromFile(Path.Combine(ImportContext.AppFolder, StringResourceTable.ReadString(6367)))
        AddHandler btnImages.Click, AddressOf ExportBillAsImages
        ' The tool strip's visibility is set from a resource flag through ViewerToolStripAccessor.
        ToolStripVisibleSetter.Apply(ViewerToolStripAccessor.Apply(Viewer1), EmbeddedResource.ReadInt32(4676) <> 0)
    End Sub

End Class
