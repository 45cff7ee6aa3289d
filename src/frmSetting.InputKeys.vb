' Handles key input on the settings form, plus its load and close hooks. Each key handler follows
' one pattern. It reads the pressed key, a character code on KeyPress or a key code on KeyDown,
' and compares it with an Int32 read from EmbeddedResource at an offset owned by that control. On
' a match it passes a Boolean built from the next stored Int32 to the handled or suppress setter,
' then hands the string read at 7783 to KeysSender.Apply. Six text boxes also test every other
' typed character against a list that belongs to that box.
Imports RoomPaymentLite.Support

Partial Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Load fires before the form is first shown, so FormRefresher.Invoke has finished with this
    ''' form before any key handler below can run.
    ''' </summary>
    Private Sub OnSettingFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FormRefresher.Invoke(Me)
    End Sub

    Private Sub OnSettingFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ObjectDisposer.Invoke comes before FinalizeSuppressor.Invoke. If it throws, the exception
        ' leaves this handler and FinalizeSuppressor.Invoke is not reached.
        ObjectDisposer.Invoke(Me)
        FinalizeSuppressor.Invoke(Me)
    End Sub

    ''' <summary>
    ''' AscW gives the UTF-16 code of the typed character as an Integer, so it compares directly
    ''' with the Int32 read at 9420. A character with code 65, for example, matches only if that
    ''' read returns 65. Any other key passes through this handler with nothing changed.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9420) Then
            ' Comparing the stored value with zero turns it into a Boolean: zero gives False and
            ' any other value, negative ones included, gives True. The setter runs before
            ' KeysSender.Apply, so the flag is already set if Apply throws.
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9424) <> 0)
            ' Every handler in the file passes the same string, the one read at 7783, so changing
            ' that entry changes what every matching key sends.
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the TextBox2 handler with its own pair of offsets: key value at 9428 and flag
    ''' at 9432, each eight past TextBox2's pair.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9428) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9432) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' Any handler's offsets follow from its place in the file. The key is at 9420 + 8 × n and the
    ''' flag is four further on, with n counting handlers from zero. TextBox6 is third, so n = 2
    ''' gives 9436 and 9440. This holds for all 24 handlers here.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9436) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9440) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox7 reads 9444 and 9448. The flag is read only inside the If, so a key that does not
    ''' match costs a single ReadInt32.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9444) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9448) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox8 reads 9452 and 9456. Every value from 9420 through 9608 in steps of four is already
    ''' read by exactly one handler, so a new handler needs offsets outside that range.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9452) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9456) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox9 reads 9460 and 9464. It has no Else branch, so keys that do not match are not
    ''' tested against any list.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9460) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9464) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox10 reads 9468 and 9472 and, like the handlers above it, reacts only to its one
    ''' matching key.
    ''' </summary>
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9468) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9472) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox1 is the eighth handler, so n = 7 gives 9476 and 9480. The check boxes are handled
    ''' on KeyDown rather than KeyPress.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        ' This handler runs on key down, not key press, so the value compared is not a character.
        ' CInt turns the result of KeyCodeGetter.Run into an Integer for the comparison with the
        ' stored value read at 9476.
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9476) Then
            ' SuppressKeyPressSetter.Run takes the key-down arguments and the flag read at 9480. It plays the
            ' part that KeyPressHandledSetter.Invoke plays for key presses.
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9480) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox1 reads 9484 and 9488. Control keys such as Backspace also reach KeyPress, as
    ''' character code 8, so they fall into the Else branch. Their flag then depends on whether the
    ''' converted character is in the box's list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9484) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9488) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Every key press that is not the matching key still reaches KeyPressHandledSetter.Invoke.
            ' Its flag is whether the key, after CharCodeConverter.Convert, is in the list from
            ' ControlTextGetter.GetValue(TextBox1). The lookup uses the converted character, so the list
            ' must hold characters in converted form. The list is fetched again on each press, so
            ' a change to it applies to the next key.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox1)))
        End If
    End Sub

    ''' <summary>
    ''' TextBox3 reads 9492 and 9496. KeyCharGetter.Invoke is called once for the test and again in
    ''' the Else branch, on the same event arguments.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9492) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9496) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Same steps as the TextBox1 handler, but the list comes from TextBox3, so each
            ' field keeps its own allowed characters.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox3)))
        End If
    End Sub

    ''' <summary>
    ''' TextBox11 reads 9500 and 9504 and has no list test, though the handlers on either side of it
    ''' have one.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9500) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9504) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' On the matching key the flag comes only from 9512. On any other key it comes only from the
    ''' list result. The two sources are never combined for one event.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9508) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9512) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Uses the list from TextBox4. A key that matches the stored value at 9508 skips the
            ' list test.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox4)))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox2 repeats CheckBox1's KeyDown steps. It is handler n = 12, so it reads 9516 and
    ''' 9520.
    ''' </summary>
    Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9516) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9520) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox3 is handler n = 13 and reads 9524 and 9528.
    ''' </summary>
    Private Sub CheckBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox3.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9524) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9528) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox15 reads 9532 and 9536 and reacts only to its matching key.
    ''' </summary>
    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9532) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9536) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox16 is handler n = 15 and reads 9540 and 9544.
    ''' </summary>
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9540) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9544) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox4 reads 9548 and 9552.
    ''' </summary>
    Private Sub CheckBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox4.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9548) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9552) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox5 reads 9556 and 9560.
    ''' </summary>
    Private Sub CheckBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox5.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9556) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9560) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox17 reads 9564 and 9568 and has no list test.
    ''' </summary>
    Private Sub TextBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9564) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9568) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox6 is handler n = 19 and reads 9572 and 9576.
    ''' </summary>
    Private Sub CheckBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox6.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9572) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9576) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

    ''' <summary>
    ''' TextBox12, TextBox13 and TextBox14 are the last boxes with a list test. Each passes its own
    ''' control to ControlTextGetter.GetValue, so editing one box's list does not affect the others.
    ''' </summary>
    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9580) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9584) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Uses the list from TextBox12. The matching key is read at 9580 and the flag at 9584.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox12)))
        End If
    End Sub

    ''' <summary>
    ''' TextBox13 reads 9588 and 9592.
    ''' </summary>
    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9588) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9592) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Uses the list from TextBox13.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox13)))
        End If
    End Sub

    ''' <summary>
    ''' TextBox14 reads 9596 and 9600, the last text box pair in the file.
    ''' </summary>
    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        If AscW(KeyCharGetter.Invoke(e)) = EmbeddedResource.ReadInt32(9596) Then
            KeyPressHandledSetter.Invoke(e, EmbeddedResource.ReadInt32(9600) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        Else
            ' Uses the list from TextBox14.
            KeyPressHandledSetter.Invoke(e, IniFile.IsCharInList(CharCodeConverter.Convert(KeyCharGetter.Invoke(e)), ControlTextGetter.GetValue(TextBox14)))
        End If
    End Sub

    ''' <summary>
    ''' CheckBox7 is the last handler. With n = 23 it reads 9604 and 9608, the highest offsets used
    ''' here.
    ''' </summary>
    Private Sub CheckBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox7.KeyDown
        If CInt(KeyCodeGetter.Run(e)) = EmbeddedResource.ReadInt32(9604) Then
            SuppressKeyPressSetter.Run(e, EmbeddedResource.ReadInt32(9608) <> 0)
            KeysSender.Apply(StringResourceTable.ReadString(7783))
        End If
    End Sub

End Class
