' Event handlers for a serial terminal form. They toggle the DTR and RTS control lines and echo
' each change through AfficheData. They check the send box text against the chosen transmit format
' and keep the hex result in ChaineSendHex, and they clamp the numeric fields. They also save the
' settings of the 32 programmable command buttons into TableauCommandes and run a timed backup of
' the session log. BoutonChoisi links the pieces: each ButtonUn handler sets it to 1..32 before
' ClickProgrammableButton runs, and 0 means no button is chosen, which the editing handlers refuse
' while ProgrammingCommand is set.
Imports System.IO
Imports System.Text
Imports System.IO.Ports
Imports System.Management
Imports System.Xml.Serialization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxDTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxDTR.Click

        ' Toggling only happens on an open port; otherwise a message box is shown and the line
        ' state and pin image stay as they were.
        If SerialPort.IsOpen Then

            ' The current DtrEnable value is the only record of the line state, so each click
            ' flips it, and the pin image is changed to match.
            If SerialPort.DtrEnable = True Then
                SerialPort.DtrEnable = False

                PictureBoxDTR.Image = My.Resources.PinOff
                ' ChaineData, TypeMessage and DataColor are form fields filled in just before
                ' AfficheData is called, so the echoed line shows this signal change in green.
                ChaineData = "DTR OFF "

                TypeMessage = "Signal sent : "
                DataColor = Color.LimeGreen

                AfficheData()

            Else
                SerialPort.DtrEnable = True

                PictureBoxDTR.Image = My.Resources.PinOn
                ChaineData = "DTR ON "

                TypeMessage = "Signal sent : "
                DataColor = Color.LimeGreen

                AfficheData()

            End If
        Else
            MsgBox("Serial Port must be opened before to use this function", MsgBoxStyle.OkOnly, "PictureBoxDTR_Click")
        End If

    End Sub

    Private Sub PictureBoxRTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxRTS.Click

        If SerialPort.IsOpen Then

            ' Same toggle as the DTR handler, applied to RtsEnable and its own pin image.
            If SerialPort.RtsEnable = True Then
                SerialPort.RtsEnable = False

                PictureBoxRTS.Image = My.Resources.PinOff
                ChaineData = "RTS OFF "

                TypeMessage = "Signal sent : "
                DataColor = Color.LimeGreen

                AfficheData()

            Else
                SerialPort.RtsEnable = True

                PictureBoxRTS.Image = My.Resources.PinOn
                ChaineData = "RTS ON "

                TypeMessage = "Signal sent : "
                DataColor = Color.LimeGreen

                AfficheData()
            End If

        Else
            MsgBox("Serial Port must be opened before to use this function", MsgBoxStyle.OkOnly, "PictureBoxRTS_Click")
        End If

    End Sub

    Private Sub TextBoxSend_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSend.Enter

        ' Comparison binds tighter than And, so this reads ProgrammingCommand And (BoutonChoisi =
        ' 0). In programming mode with no button chosen, the user is warned and focus is pushed to
        ' the first programmable button.
        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "TextBoxSend_Enter")
            ButtonU1.Focus()
        End If
    End Sub

    Private Sub TextBoxSend_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSend.Leave

        Dim Chaine As String
        Dim i As Int32

        ' Leaving an empty box returns at once, so ChaineSendHex and FormatOriginal keep their
        ' previous values.
        If TextBoxSend.Text = "" Then
            Exit Sub
        End If


        Chaine = ""

        ' Each format branch records FormatOriginal and converts the text to hex. The code reads
        ' ChaineValide right after the converter returns, so the converter must set that flag. On
        ' invalid text, focus goes back to the box and ChaineSendHex is left unchanged.
        If DataFormatTX = "Bin" Then

            FormatOriginal = "Bin"
            Chaine = BinToHex(TextBoxSend.Text)

            If ChaineValide Then
                ChaineSendHex = Chaine
            Else
                MsgBox("Bin format not valid !", MsgBoxStyle.OkOnly, "TextBoxSend_Leave")
                TextBoxSend.Focus()
            End If
        End If

        If DataFormatTX = "Oct" Then

            FormatOriginal = "Oct"
            Chaine = OctToHex(TextBoxSend.Text)

            If ChaineValide Then
                ChaineSendHex = Chaine
            Else
                MsgBox("Oct format not valid !", MsgBoxStyle.OkOnly, "TextBoxSend_Leave")
                TextBoxSend.Focus()
            End If
        End If

        If DataFormatTX = "Dec" Then

            FormatOriginal = "Dec"
            Chaine = DecToHex(TextBoxSend.Text)

            If ChaineValide Then
                ChaineSendHex = Chaine
            Else
                MsgBox("Dec format not valid !", MsgBoxStyle.OkOnly, "TextBoxSend_Leave")
                TextBoxSend.Focus()
            End If
        End If

        If DataFormatTX = "Hex" Then

            FormatOriginal = "Hex"
            ' Line breaks become spaces and then all spaces are removed, so "0A 1b", a line break
            ' and "FF" collapse to "0A1bFF": six digits, three bytes.
            Chaine = Replace(TextBoxSend.Text, RetourLigne, " ")
            Chaine = Chaine.Replace(" ", "")

            ChaineValide = True
            ' Hex bytes need two digits each, so an odd count such as "ABC" is rejected before the
            ' characters are checked.
            If (Chaine.Length Mod 2 <> 0) Then
                ChaineValide = False
            End If

            For i = 1 To Len(Chaine)

                ' Accepted codes are 48-57, 65-70 and 97-102, that is 0-9, A-F and a-f. The loop
                ' does not stop early, and any other character anywhere clears ChaineValide.
                If (Asc(Mid(Chaine, i, 1)) < 48 Or Asc(Mid(Chaine, i, 1)) > 57) _
                And (Asc(Mid(Chaine, i, 1)) < 65 Or Asc(Mid(Chaine, i, 1)) > 70) _
                And (Asc(Mid(Chaine, i, 1)) < 97 Or Asc(Mid(Chaine, i, 1)) > 102) Then
                    ChaineValide = False
                End If

            Next

            If ChaineValide Then
                ChaineSendHex = Chaine
            Else
                MsgBox("Hex format not valid !", MsgBoxStyle.OkOnly, "TextBoxSend_Leave")
                TextBoxSend.Focus()
            End If
        End If

        ' Ascii text needs no conversion here, so only FormatOriginal is recorded and
        ' ChaineSendHex is not touched.
        If DataFormatTX = "Ascii" Then
            FormatOriginal = "Ascii"
        End If

    End Sub

    ''' <summary>
    ''' Same programming-mode guard as the send box: the repeat count cannot be edited until a
    ''' command button is chosen.
    ''' </summary>
    Private Sub TextBoxRepeat_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRepeat.Enter

        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "TextBoxRepeat_Enter")
            ButtonU1.Focus()
        End If
    End Sub

    Private Sub TextBoxRepeat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRepeat.LostFocus

        ' Val reads only the leading number and CInt rounds half to even, so "12abc" gives "12",
        ' "3.5" gives "4" and "2.5" gives "2". Text beyond the Int32 range makes CInt throw an
        ' OverflowException.
        TextBoxRepeat.Text = CInt(Val(TextBoxRepeat.Text)).ToString

        ' Negative results are clamped, so "-7" becomes "0".
        If Val(TextBoxRepeat.Text) < 0 Then
            TextBoxRepeat.Text = "0"
        End If

    End Sub

    Private Sub TextBoxDelay_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDelay.Enter

        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "TextBoxDelay_Enter")
            ButtonU1.Focus()
        End If

    End Sub

    Private Sub TextBoxDelay_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDelay.LostFocus

        ' Same normalisation as the repeat count: the integer part is rounded and anything below
        ' zero becomes "0".
        TextBoxDelay.Text = CInt(Val(TextBoxDelay.Text)).ToString

        If Val(TextBoxDelay.Text) < 0 Then
            TextBoxDelay.Text = "0"
        End If

    End Sub

    Private Sub TextBoxInterval_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInterval.Enter

        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "TextBoxInterval_Enter")
            ButtonU1.Focus()
        End If
    End Sub

    Private Sub TextBoxInterval_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInterval.LostFocus

        ' Same normalisation again, so the interval stored by ButtonOK_Click is always a
        ' non-negative whole number or whatever text was typed after the last LostFocus.
        TextBoxInterval.Text = CInt(Val(TextBoxInterval.Text)).ToString

        If Val(TextBoxInterval.Text) < 0 Then
            TextBoxInterval.Text = "0"
        End If
    End Sub

    Private Sub TextBoxCaption_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCaption.Enter

        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "TextBoxCaption_Enter")
            ButtonU1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The signal choice is guarded like the text boxes so that no field of an unselected command
    ''' can be edited.
    ''' </summary>
    Private Sub ComboBoxSignal_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSignal.Enter

        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "ComboBoxSignal_Enter")
            ButtonU1.Focus()
        End If
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click

        ' Outside programming mode, Stop only raises the StopTransmission flag for the sending
        ' code to notice. Inside programming mode it calls the programming toolbar handler
        ' directly with no sender.
        If ProgrammingCommand = False Then
            StopTransmission = True
        Else
            ToolStripButtonProgramming_Click(Nothing, Nothing)
        End If
        TextBoxSend.Focus()


    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' Unlike the Enter guards, this one also exits. Without it, BoutonChoisi - 1 would be -1
        ' and the array writes below would fail.
        If ProgrammingCommand And BoutonChoisi = 0 Then
            MsgBox("Please choose a programmable command button !", MsgBoxStyle.OkOnly, "ButtonOK_Click")
            ButtonU1.Focus()
            Exit Sub
        End If

        ' Buttons 1..32 map to rows 0..31. An empty caption falls back to "U" plus the number, so
        ' button 5 is labelled "U5".
        If TextBoxCaption.Text <> "" Then
            TableauCommandes(BoutonChoisi - 1, 0) = TextBoxCaption.Text
        Else
            TableauCommandes(BoutonChoisi - 1, 0) = "U" + BoutonChoisi.ToString
        End If

        ' Columns 1 to 5 keep the raw text of the send, signal, delay, repeat and interval fields,
        ' not the converted ChaineSendHex.
        TableauCommandes(BoutonChoisi - 1, 1) = TextBoxSend.Text
        TableauCommandes(BoutonChoisi - 1, 2) = ComboBoxSignal.Text
        TableauCommandes(BoutonChoisi - 1, 3) = TextBoxDelay.Text
        TableauCommandes(BoutonChoisi - 1, 4) = TextBoxRepeat.Text
        TableauCommandes(BoutonChoisi - 1, 5) = TextBoxInterval.Text

        ' The chosen number picks the matching button control to relabel. A value outside 1..32
        ' updates the table row but no button.
        Select Case BoutonChoisi
            Case 1
                ButtonU1.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 2
                ButtonU2.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 3
                ButtonU3.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 4
                ButtonU4.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 5
                ButtonU5.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 6
                ButtonU6.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 7
                ButtonU7.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 8
                ButtonU8.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 9
                ButtonU9.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 10
                ButtonU10.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 11
                ButtonU11.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 12
                ButtonU12.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 13
                ButtonU13.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 14
                ButtonU14.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 15
                ButtonU15.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 16
                ButtonU16.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 17
                ButtonU17.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 18
                ButtonU18.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 19
                ButtonU19.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 20
                ButtonU20.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 21
                ButtonU21.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 22
                ButtonU22.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 23
                ButtonU23.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 24
                ButtonU24.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 25
                ButtonU25.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 26
                ButtonU26.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 27
                ButtonU27.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 28
                ButtonU28.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 29
                ButtonU29.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 30
                ButtonU30.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 31
                ButtonU31.Text = TableauCommandes(BoutonChoisi - 1, 0)
            Case 32
                ButtonU32.Text = TableauCommandes(BoutonChoisi - 1, 0)
        End Select

    End Sub

    ''' <summary>
    ''' Every ButtonUn handler sets BoutonChoisi before calling ClickProgrammableButton, so that
    ''' shared routine sees which of the 32 buttons was pressed.
    ''' </summary>
    Private Sub ButtonU1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU1.Click

        BoutonChoisi = 1
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU2.Click

        BoutonChoisi = 2
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU3.Click

        BoutonChoisi = 3
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU4.Click

        BoutonChoisi = 4
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU5.Click

        BoutonChoisi = 5
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU6.Click

        BoutonChoisi = 6
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU7.Click

        BoutonChoisi = 7
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU8.Click

        BoutonChoisi = 8
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU9.Click

        BoutonChoisi = 9
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU10.Click

        BoutonChoisi = 10
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU11.Click

        BoutonChoisi = 11
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU12.Click

        BoutonChoisi = 12
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU13.Click

        BoutonChoisi = 13
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU14.Click

        BoutonChoisi = 14
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU15.Click

        BoutonChoisi = 15
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU16.Click

        BoutonChoisi = 16
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU17.Click

        BoutonChoisi = 17
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU18.Click

        BoutonChoisi = 18
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU19.Click

        BoutonChoisi = 19
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU20.Click

        BoutonChoisi = 20
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU21.Click

        BoutonChoisi = 21
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU22.Click

        BoutonChoisi = 22
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU23.Click

        BoutonChoisi = 23
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU24.Click

        BoutonChoisi = 24
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU25.Click

        BoutonChoisi = 25
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU26.Click

        BoutonChoisi = 26
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU27.Click

        BoutonChoisi = 27
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU28.Click

        BoutonChoisi = 28
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU29.Click

        BoutonChoisi = 29
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU30.Click

        BoutonChoisi = 30
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU31.Click

        BoutonChoisi = 31
        ClickProgrammableButton()

    End Sub

    Private Sub ButtonU32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonU32.Click

        BoutonChoisi = 32
        ClickProgrammableButton()

    End Sub

    Private Sub TextBoxNotes_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNotes.Leave
        ' Both tag strings are broken up with spaces, so the notes text can never contain
        ' "<configuration>" or "</notes>" exactly as written.
        TextBoxNotes.Text = Replace(TextBoxNotes.Text, "<configuration>", "< configuration >")
        TextBoxNotes.Text = Replace(TextBoxNotes.Text, "</notes>", "< /notes >")
    End Sub

    ''' <summary>
    ''' Hiding the group box only changes visibility; the option values it holds are kept.
    ''' </summary>
    Private Sub ButtonCloseOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCloseOptions.Click

        GroupBoxOptions.Visible = False
    End Sub

    Private Sub ToolStripButtonOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOptions.Click
        ' The toolbar button works as a show/hide toggle for the options group.
        If GroupBoxOptions.Visible = False Then
            GroupBoxOptions.Visible = True
        Else
            GroupBoxOptions.Visible = False
        End If

    End Sub

    Private Sub TextBoxIntervalleBackup_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxIntervalleBackup.Leave

        ' Int drops the fraction toward negative infinity and Str puts a leading space before
        ' positive numbers, so "2.7" becomes " 2". Val ignores that space on later reads.
        TextBoxIntervalleBackup.Text = Str(Int(Val(TextBoxIntervalleBackup.Text)))

        ' The value is in minutes (see CheckBoxBackup_CheckedChanged), and anything below 1,
        ' including text with no number such as "abc", becomes "1". This keeps the timer interval
        ' above zero.
        If Val(TextBoxIntervalleBackup.Text) < 1 Then
            TextBoxIntervalleBackup.Text = "1"
        End If

    End Sub

    Private Sub CheckBoxAffichage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAffichage.CheckedChanged

        ' The backup timer is set from the backup checkbox state whenever the display checkbox
        ' changes, without recomputing the interval.
        If CheckBoxBackup.Checked = True Then
            TimerBackup.Enabled = True
        Else
            TimerBackup.Enabled = False
        End If

    End Sub

    Private Sub TimerBackup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBackup.Tick

        ' The timer is stopped while the save runs and started again at the end, so the next
        ' backup is one full interval after this save finishes.
        TimerBackupCount = TimerBackupCount + 1
        TimerBackup.Enabled = False

        Dim myStream As Stream

        ' With a backup file name set, no dialog is shown. OpenFile opens that name directly, and
        ' the log is written as rich text over the previous backup each time.
        If TextBoxBackupFile.Text <> "" Then

            SaveFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
            SaveFileDialog.FilterIndex = 1
            SaveFileDialog.RestoreDirectory = True
            SaveFileDialog.DefaultExt = "txt"
            SaveFileDialog.FileName = TextBoxBackupFile.Text

            myStream = SaveFileDialog.OpenFile()

            ' The status bar shows when the last successful save happened, using the local long
            ' date and time.
            If Not (myStream Is Nothing) Then
                RichTextBoxCommunications.SaveFile(myStream, RichTextBoxStreamType.RichText)
                myStream.Close()
                ToolStripStatusLabel.Text = "Session saved " + My.Computer.Clock.LocalTime.ToLongDateString + " " + My.Computer.Clock.LocalTime.ToLongTimeString
            End If
        Else
            ' Without a file name, the save falls back to the regular save toolbar handler, called
            ' with no sender.
            EnregistrerToolStripButton_Click(Nothing, Nothing)
        End If

        ' Re-enabling restarts the countdown, and the counter goes back to zero after each
        ' completed tick.
        TimerBackup.Enabled = True
        TimerBackupCount = 0

    End Sub

    Private Sub CheckBoxBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBackup.CheckedChanged

        ' The interval is recomputed from the minutes box each time the checkbox changes, so "5"
        ' gives 60000 * 5 = 300000 ms. A later change to the minutes box only takes effect when
        ' this box is toggled again.
        TimerBackup.Interval = 60000 * Val(TextBoxIntervalleBackup.Text)
        TimerBackupCount = 0

        ' Unchecking stops future backups, and checking starts a fresh countdown from zero.
        If CheckBoxBackup.Checked = True Then
            TimerBackup.Enabled = True
        Else
            TimerBackup.Enabled = False
        End If

    End Sub

End Class
