' Fills the rent-room bill's page header each time that section is formatted, using two handlers
' on the same PageHeader.Format event. One sets the title, contract and receipt lines, pay date
' and remark from the shared settings and the open payment form. The other sets the amount, its
' spelled-out text, company details, signature and logo layout. Visibility flags, positions and
' text fragments come from the embedded resource and string tables, not literals.
Imports System.IO
Imports RoomPaymentLite.Support

Partial Public Class arRentRoomBill
	Inherits DataDynamics.ActiveReports.ActiveReport

	Private Sub PageHeaderTitleFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		' The title is chosen by matching BillType against three stored values. If none matches,
		' txtTitle keeps its previous text.
		If SettingsState.BillType = EmbeddedResource.ReadInt32(12032) Then
			Me.txtTitle.Text = ""
		ElseIf SettingsState.BillType = EmbeddedResource.ReadInt32(12036) Then
			Me.txtTitle.Text = StringResourceTable.ReadString(20894)
		ElseIf SettingsState.BillType = EmbeddedResource.ReadInt32(12040) Then
			Me.txtTitle.Text = StringResourceTable.ReadString(20909)
		End If
		' An empty contract number blanks the field instead of printing the prefix alone. The
		' receipt number below follows the same rule.
		If SettingsModule.Settings.ContractNo = "" Then
			txtCode.Text = ""
		Else
			txtCode.Text = StringResourceTable.ReadString(20920) & SettingsModule.Settings.ContractNo
		End If
		If SettingsModule.Settings.ReceiptNo = "" Then
			lbReceiptNo.Text = ""
		Else
			lbReceiptNo.Text = StringResourceTable.ReadString(20969) & SettingsModule.Settings.ReceiptNo
		End If

		' The pay date is read straight from frmPayment, so that form's controls supply the values
		' when the report formats.
		lblPayDate.Text = Format(My.Forms.frmPayment.dtpPayDate.Value, StringResourceTable.ReadString(20990))
		' The emptiness of the remark is compared with a stored flag, so that table entry decides
		' which case prints the remark type and text.
		If (My.Forms.frmPayment.txtRemark.Text = "") = (EmbeddedResource.ReadInt32(12068) <> 0) Then
			lblRemark.Text = My.Forms.frmPayment.cboRemarkType.Text & StringResourceTable.ReadString(21011) & My.Forms.frmPayment.txtRemark.Text
		Else
			lblRemark.Text = ""
		End If
	End Sub

	Private Sub PageHeaderFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblAmount.Text = Format(_amount, StringResourceTable.ReadString(20776))
		txtAmountText.Text = StringResourceTable.ReadString(21014) & IniFile.AmountToWords(CStr(_amount)) & StringResourceTable.ReadString(10686)
		txtMuniName.Text = SettingsModule.Settings.CompanyName
		txtAddress1.Text = SettingsModule.Settings.CompanyAddress
		txtTel.Text = SettingsModule.Settings.CompanyPhone
		txtAddress2.Text = SettingsModule.Settings.HeaderLine1
		txtHeaderLine2.Text = SettingsModule.Settings.HeaderLine2
		txtHeaderLine3.Text = SettingsModule.Settings.HeaderLine3

		' These run before the ShowSignature branch, which sets the final visibility of the
		' signature label and line.
		lblSignature.Visible = EmbeddedResource.ReadInt32(12160) <> 0
		line6.Visible = EmbeddedResource.ReadInt32(12164) <> 0
		If SettingsModule.Settings.ShowSignature Then
			lblSignature.Visible = EmbeddedResource.ReadInt32(12072) <> 0
			line6.Visible = EmbeddedResource.ReadInt32(12076) <> 0
		Else
			lblSignature.Visible = EmbeddedResource.ReadInt32(12080) <> 0
			line6.Visible = EmbeddedResource.ReadInt32(12084) <> 0
		End If

		' The logo is loaded only when LogoFile's emptiness matches a stored flag and the file
		' exists under AppPath. Each of the three outcomes sets picLogo's visibility and the left
		' edge of the three header lines.
		If (SettingsModule.Settings.LogoFile = "") = (EmbeddedResource.ReadInt32(12096) <> 0) Then
			If File.Exists(ImportContext.AppPath & SettingsModule.Settings.LogoFile) Then
				' The logo is copied and the file released, so it is not left locked by each pass.
				Using logo As Image = Image.FromFile(ImportContext.AppPath & SettingsModule.Settings.LogoFile)
					picLogo.Image = New Bitmap(logo)
				End Using
				picLogo.Visible = EmbeddedResource.ReadInt32(12100) <> 0
				txtAddress2.Left = EmbeddedResource.ReadSingle(12104)
				txtHeaderLine2.Left = EmbeddedResource.ReadSingle(12108)
				txtHeaderLine3.Left = EmbeddedResource.ReadSingle(12112)
			Else
				picLogo.Visible = EmbeddedResource.ReadInt32(12116) <> 0
				txtAddress2.Left = EmbeddedResource.ReadSingle(12120)
				txtHeaderLine2.Left = EmbeddedResource.ReadSingle(12124)
				txtHeaderLine3.Left = EmbeddedResource.ReadSingle(12128)
			End If
		Else
			picLogo.Visible = EmbeddedResource.ReadInt32(12132) <> 0
			txtAddress2.Left = EmbeddedResource.ReadSingle(12136)
			txtHeaderLine2.Left = EmbeddedResource.ReadSingle(12140)
			txtHeaderLine3.Left = EmbeddedResource.ReadSingle(12144)
		End If

		' These three flags are applied on every pass, after the signature and logo branches.
		lbl9.Visible = EmbeddedResource.ReadInt32(12148) <> 0
		lblAmount.Visible = EmbeddedResource.ReadInt32(12152) <> 0
		txtAmountText.Visible = EmbeddedResource.ReadInt32(12156) <> 0
	End Sub
End Class
