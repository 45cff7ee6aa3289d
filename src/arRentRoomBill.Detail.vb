' Fills in one bill line each time the detail band is formatted, using meter readings and prices
' from the grid on the main billing form. A counter decides which charge the line shows. The
' handler shares fields across the partial class: _instanceCount picks the grid row, _copyCount
' picks the kind of charge and is moved forward at the end so the next pass shows the next kind,
' and _amount adds up the line totals. Each pass reads check boxes and settings from the open
' frmMainBill, so that form and its grid must be filled before the report runs.
Imports RoomPaymentLite.Support

Partial Public Class arRentRoomBill
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Each pass writes the label in txtOld2, the quantity in txtRent and the unit value in txtNew
    ''' for one charge, then puts their product into txtCurr.
    ''' </summary>
    Private Sub DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        txtOld1.Text = CStr(_pageIndex) & StringResourceTable.ReadString(5629)
        Dim oldElectric, newElectric, oldWater, newWater As Integer
        ' My.Forms gives the form's default instance, so the report reads whatever the grid holds
        ' now. Each row index is _instanceCount minus a stored offset, and it must fall inside the
        ' grid's rows or the lookup throws.
        Dim frm As frmMainBill = My.Forms.frmMainBill
        oldElectric = CInt(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11728)).Cells(EmbeddedResource.ReadInt32(11732)).Value)
        newElectric = CInt(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11736)).Cells(EmbeddedResource.ReadInt32(11740)).Value)
        oldWater = CInt(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11744)).Cells(EmbeddedResource.ReadInt32(11748)).Value)
        newWater = CInt(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11752)).Cells(EmbeddedResource.ReadInt32(11756)).Value)

        ' A reading equal to the stored sentinel is replaced by a stored value before any
        ' difference is taken.
        If oldElectric = EmbeddedResource.ReadInt32(11760) Then oldElectric = EmbeddedResource.ReadInt32(11764)
        If newElectric = EmbeddedResource.ReadInt32(11768) Then newElectric = EmbeddedResource.ReadInt32(11772)
        If oldWater = EmbeddedResource.ReadInt32(11776) Then oldWater = EmbeddedResource.ReadInt32(11780)
        If newWater = EmbeddedResource.ReadInt32(11784) Then newWater = EmbeddedResource.ReadInt32(11788)

        ' The offset lines _copyCount up with the cases handled below. Any other result matches no
        ' case, so the three text boxes keep the previous pass's text and the total below repeats
        ' that line.
        Select Case _copyCount - EmbeddedResource.ReadInt32(11792)
            Case 0
                txtOld2.Text = StringResourceTable.ReadString(5044)
                txtRent.Text = StringResourceTable.ReadString(20767)
                txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11796)).Cells(EmbeddedResource.ReadInt32(11800)).Value), StringResourceTable.ReadString(20776))
            Case 2
                ' The cell value is compared late-bound with a Boolean built from a stored
                ' integer. Either branch fills the label; the check box only decides whether the
                ' old and new readings appear in it.
                If frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11804)).Cells(EmbeddedResource.ReadInt32(11808)).Value = (EmbeddedResource.ReadInt32(11812) <> 0) Then
                    If frm.chkPrintElectric.Checked Then
                        txtOld2.Text = StringResourceTable.ReadString(20793) & CStr(oldElectric) & StringResourceTable.ReadString(20814) & CStr(newElectric) & StringResourceTable.ReadString(20821)
                    Else
                        txtOld2.Text = StringResourceTable.ReadString(20836)
                    End If
                    ' Consumption is new minus old. For example, readings of 1200 and 1250 give
                    ' 50, and a unit value of 3.5 then gives a line total of 175.
                    txtRent.Text = Format(newElectric - oldElectric, StringResourceTable.ReadString(20776))
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11844)).Cells(EmbeddedResource.ReadInt32(11848)).Value), StringResourceTable.ReadString(20776))
                Else
                    If frm.chkPrintElectric.Checked Then
                        txtOld2.Text = StringResourceTable.ReadString(20793) & CStr(oldElectric) & StringResourceTable.ReadString(20814) & CStr(newElectric) & StringResourceTable.ReadString(20821)
                    Else
                        txtOld2.Text = StringResourceTable.ReadString(20836)
                    End If
                    ' In this branch consumption is not used, and the quantity comes from a fixed
                    ' resource string.
                    txtRent.Text = StringResourceTable.ReadString(20767)
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11876)).Cells(EmbeddedResource.ReadInt32(11880)).Value), StringResourceTable.ReadString(20776))
                End If
            Case 4
                ' Works the same way as the electric case, but with the water readings and
                ' chkPrintWater.
                If frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11884)).Cells(EmbeddedResource.ReadInt32(11888)).Value = (EmbeddedResource.ReadInt32(11892) <> 0) Then
                    If frm.chkPrintWater.Checked Then
                        txtOld2.Text = StringResourceTable.ReadString(20855) & CStr(oldWater) & StringResourceTable.ReadString(20814) & CStr(newWater) & StringResourceTable.ReadString(20821)
                    Else
                        txtOld2.Text = StringResourceTable.ReadString(20872)
                    End If
                    txtRent.Text = Format(newWater - oldWater, StringResourceTable.ReadString(20776))
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11924)).Cells(EmbeddedResource.ReadInt32(11928)).Value), StringResourceTable.ReadString(20776))
                Else
                    If frm.chkPrintWater.Checked Then
                        txtOld2.Text = StringResourceTable.ReadString(20855) & CStr(oldWater) & StringResourceTable.ReadString(20814) & CStr(newWater) & StringResourceTable.ReadString(20821)
                    Else
                        txtOld2.Text = StringResourceTable.ReadString(20872)
                    End If
                    txtRent.Text = StringResourceTable.ReadString(20767)
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11956)).Cells(EmbeddedResource.ReadInt32(11960)).Value), StringResourceTable.ReadString(20776))
                End If
            Case 7
                ' The extra charges take their label from settings. Their flag decides whether the
                ' unit value comes from the grid or from a fixed resource string.
                txtOld2.Text = SettingsModule.Settings.ExtraText1
                txtRent.Text = StringResourceTable.ReadString(20767)
                If SettingsModule.Settings.ExtraFlag1 Then
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11964)).Cells(EmbeddedResource.ReadInt32(11968)).Value), StringResourceTable.ReadString(20776))
                Else
                    txtNew.Text = StringResourceTable.ReadString(20887)
                End If
            Case 8
                txtOld2.Text = SettingsModule.Settings.ExtraText2
                txtRent.Text = StringResourceTable.ReadString(20767)
                If SettingsModule.Settings.ExtraFlag2 Then
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11972)).Cells(EmbeddedResource.ReadInt32(11976)).Value), StringResourceTable.ReadString(20776))
                Else
                    txtNew.Text = StringResourceTable.ReadString(20887)
                End If
            Case 9
                txtOld2.Text = SettingsModule.Settings.ExtraText3
                txtRent.Text = StringResourceTable.ReadString(20767)
                If SettingsModule.Settings.ExtraFlag3 Then
                    txtNew.Text = Format(CDbl(frm.dgvData.Rows(_instanceCount - EmbeddedResource.ReadInt32(11980)).Cells(EmbeddedResource.ReadInt32(11984)).Value), StringResourceTable.ReadString(20776))
                Else
                    txtNew.Text = StringResourceTable.ReadString(20887)
                End If
        End Select

        ' Both texts are parsed back with CDbl, so every branch must leave numeric text in them or
        ' this line throws. It is the formatted product that gets added to the total.
        txtCurr.Text = Format(CDbl(txtNew.Text) * CDbl(txtRent.Text), StringResourceTable.ReadString(20776))
        ' _amount is only ever added to in this handler, so it carries a running total across all
        ' passes.
        _amount += CDbl(txtCurr.Text)

        ' Below a stored threshold the counter simply steps forward. Past it, the extra-charge
        ' flags choose the next value, so disabled extras are skipped.
        If _copyCount < EmbeddedResource.ReadInt32(11988) Then
            _copyCount = _copyCount + EmbeddedResource.ReadInt32(11992)
        Else
            If (_copyCount < EmbeddedResource.ReadInt32(11996)) = (EmbeddedResource.ReadInt32(12000) <> 0) Then
                ' And on Booleans evaluates both sides. Each test pairs one extra flag with one
                ' counter value, and the tests run in order so the first match sets the next step.
                If SettingsModule.Settings.ExtraFlag1 And _copyCount = EmbeddedResource.ReadInt32(12004) Then
                    _copyCount = EmbeddedResource.ReadInt32(12008)
                Else
                    If SettingsModule.Settings.ExtraFlag2 And _copyCount = EmbeddedResource.ReadInt32(12012) Then
                        _copyCount = EmbeddedResource.ReadInt32(12016)
                    Else
                        If SettingsModule.Settings.ExtraFlag3 And _copyCount = EmbeddedResource.ReadInt32(12020) Then
                            _copyCount = EmbeddedResource.ReadInt32(12024)
                        Else
                            ' If no earlier pair matched, ExtraFlag3 alone still sets a stored
                            ' counter value. With that flag off, _copyCount stays as it is.
                            If SettingsModule.Settings.ExtraFlag3 Then _copyCount = EmbeddedResource.ReadInt32(12028)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
