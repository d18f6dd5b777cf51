Imports System.IO.Ports
Imports System.Reflection

''' <summary>Issue "Sending and receiving: typed data, control characters, timing and pins".</summary>
Public Class SendReceiveTests

    ''' <summary>
    ''' Each row writes the same three bytes 41 42 0D in a different TX format. Only Hex logs a
    ''' trailing space, and the CR of the Ascii row is stripped from both the expected text and Log.
    ''' </summary>
    <Theory>
    <InlineData("Hex", "41 42 0D", "41 42 0D ")>
    <InlineData("Dec", "65 66 13", "65 66 13")>
    <InlineData("Oct", "101 102 15", "101 102 15")>
    <InlineData("Bin", "01000001 01000010 00001101", "01000001 01000010 00001101")>
    <InlineData("Ascii", "AB" & vbCr, "AB" & vbCr)>
    Public Sub SendPutsTheTypedBytesAtTheDevice(format As String, typed As String, logged As String)
        Using ui As New Ui()
            ' The radio button is found by name inside GroupBoxDataFormatTX, so each format value
            ' must match the stem of a control name.
            DirectCast(ui.Form.GroupBoxDataFormatTX.Controls("RadioButton" & format & "TX"), RadioButton).Checked = True
            ui.Form.TextBoxSend.Text = typed
            ui.Form.ButtonSend.PerformClick()
            ' Bytes(3) returns as soon as three bytes have arrived, or after three seconds.
            Assert.Equal(New Byte() {&H41, &H42, &HD}, Device.Bytes(3))
            Assert.EndsWith("Data sent : " & logged.Replace(vbCr, "") & vbLf, ui.Log)
            Assert.True(Ui.IsOn(ui.Form.PictureBoxTXD))
            ' The TXD lamp goes off only while the form's events run, which Pump lets happen for
            ' 300 ms.
            Ui.Pump(300)
            Assert.False(Ui.IsOn(ui.Form.PictureBoxTXD))
        End Using
    End Sub

    ''' <summary>
    ''' Each row holds one kind of bad token: a non-hex digit, a decimal value over 255, a
    ''' four-digit binary group, the digit 8 in octal, a letter in binary, a doubled space in octal
    ''' and in decimal, and a decimal too large for any integer.
    ''' </summary>
    <Theory>
    <InlineData("Hex", "12G", "hexadecimal")>
    <InlineData("Dec", "256", "decimal")>
    <InlineData("Bin", "0101", "binary")>
    <InlineData("Oct", "8", "octal")>
    <InlineData("Bin", "0100000A", "binary")>
    <InlineData("Oct", "101  102", "octal")>
    <InlineData("Dec", "65  66", "decimal")>
    <InlineData("Dec", "65536000000000000000000", "decimal")>
    Public Sub ABadEntryIsLoggedAndNotSent(format As String, typed As String, name As String)
        Using ui As New Ui()
            DirectCast(ui.Form.GroupBoxDataFormatTX.Controls("RadioButton" & format & "TX"), RadioButton).Checked = True
            ui.Form.TextBoxSend.Text = typed
            ui.Form.ButtonSend.PerformClick()
            Assert.EndsWith("Error ! Invalid format for " & name & " data " & vbLf, ui.Log)
            ' Waiting 300 ms for a single byte and finding none shows that nothing was written,
            ' not even the valid tokens before the bad one.
            Assert.Empty(Device.Bytes(1, 300))
        End Using
    End Sub

    <Fact>
    Public Sub RepeatDelayAndStopTimeTheSends()
        Using ui As New Ui()
            ui.Form.TextBoxSend.Text = "55"
            ui.Form.TextBoxRepeat.Text = "2"
            ui.Form.ButtonSend.PerformClick()
            ' Repeat 2 means the first send plus two repeats, three bytes. Waiting for a fourth
            ' byte for 500 ms shows that no more follow.
            Assert.Equal(New Byte() {&H55, &H55, &H55}, Device.Bytes(4, 500))

            Device.Clear()
            ui.Form.TextBoxRepeat.Text = "0"
            ui.Form.TextBoxDelay.Text = "10"
            ' PerformClick returns only after the delay has run, so a stopwatch around it measures
            ' the wait. A delay of 10 must take between 900 and 3000 ms.
            Dim watch = Diagnostics.Stopwatch.StartNew()
            ui.Form.ButtonSend.PerformClick()
            Assert.InRange(watch.ElapsedMilliseconds, 900, 3000)
            Assert.Equal(New Byte() {&H55}, Device.Bytes(1))

            Device.Clear()
            ui.Form.TextBoxDelay.Text = "50"
            ' This timer ticks from the message loop, so its Stop click can land during the
            ' blocking send only if that send keeps events running.
            Dim stopper As New Timer With {.Interval = 300}
            AddHandler stopper.Tick, Sub()
                                         stopper.Stop()
                                         ui.Form.ButtonStop.PerformClick()
                                     End Sub
            stopper.Start()
            watch.Restart()
            ' A delay of 50 would last far longer than the 2000 ms allowed, so returning in time
            ' proves that Stop cut it short.
            ui.Form.ButtonSend.PerformClick()
            Assert.InRange(watch.ElapsedMilliseconds, 200, 2000)
            Assert.EndsWith("Transmission stopped by user " & vbLf, ui.Log)
            ' The stop came during the delay, before the single byte was due, so the device
            ' receives nothing.
            Assert.Empty(Device.Bytes(1, 500))

            ui.Form.ButtonClear.PerformClick()
            ' Clear empties the data box and resets delay, repeat and interval to "0", not to
            ' blank.
            Assert.Equal({"", "0", "0", "0"}, {ui.Form.TextBoxSend.Text, ui.Form.TextBoxDelay.Text, ui.Form.TextBoxRepeat.Text, ui.Form.TextBoxInterval.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTheFormatsConvertsTheEntryAndLogsTheChange()
        Using ui As New Ui()
            ui.Form.TextBoxSend.Text = "41 42"
            ' Changing the TX format converts the entry already typed: hex 41 42 becomes decimal
            ' 65 66, then binary, then the characters "AB".
            ui.Form.RadioButtonDecTX.Checked = True
            Assert.Equal("65 66", ui.Form.TextBoxSend.Text)
            ui.Form.RadioButtonBinTX.Checked = True
            Assert.Equal("01000001 01000010", ui.Form.TextBoxSend.Text)
            ui.Form.RadioButtonAsciiTX.Checked = True
            Assert.Equal("AB", ui.Form.TextBoxSend.Text)
            ' Each change of TX format adds one log line naming the new format.
            Assert.EndsWith("Data format TX changed to Decimal " & vbLf & "Data format TX changed to Binary " & vbLf &
                            "Data format TX changed to Ascii " & vbLf, ui.Log)

            ui.Form.RadioButtonOctTX.Checked = True
            ui.Form.TextBoxSend.Text = "8"
            ' Validation runs on Leave, and "8" has no meaning in octal, so a message box reports
            ' it.
            Ui.Raise(ui.Form.TextBoxSend, "Leave")
            Assert.Equal({"Oct format not valid !"}, ui.Messages)

            ui.Form.RadioButtonBinRX.Checked = True
            ' An RX format change is logged separately, with "RX" in its line.
            Assert.EndsWith("Data format RX changed to Binary " & vbLf, ui.Log)
        End Using
    End Sub

    ''' <summary>
    ''' Each row names a control-character button, its byte, and how that byte is logged in the TX
    ''' format. In Ascii the NUL byte is logged as ".".
    ''' </summary>
    <Theory>
    <InlineData("Hex", "CR", &HD, "0D ")>
    <InlineData("Dec", "ESC", &H1B, "27")>
    <InlineData("Ascii", "NUL", &H0, ".")>
    Public Sub AControlCharacterButtonSendsItsByte(format As String, name As String, value As Byte, logged As String)
        Using ui As New Ui()
            DirectCast(ui.Form.GroupBoxDataFormatTX.Controls("RadioButton" & format & "TX"), RadioButton).Checked = True
            ' With the port closed, the click opens it first.
            DirectCast(ui.Form.GroupBoxFrequentlyUsedCommands.Controls("Button" & name), Button).PerformClick()
            Assert.True(ui.Form.SerialPort.IsOpen)
            ' One byte is expected, and waiting 500 ms for a second shows the button sends nothing
            ' more.
            Assert.Equal(New Byte() {value}, Device.Bytes(2, 500))
            Assert.EndsWith(name & " Data sent : " & logged & vbLf, ui.Log)

            ' The caption goes with that click only.
            ui.Form.RadioButtonHexTX.Checked = True
            ui.Form.TextBoxSend.Text = "41"
            ui.Form.ButtonSend.PerformClick()
            ' The text before "Data sent" is a bare line break, so the button's name no longer
            ' prefixes later sends.
            Assert.EndsWith(vbLf & "Data sent : 41 " & vbLf, ui.Log)
        End Using
    End Sub

    <Theory>
    <InlineData("Ascii")>
    <InlineData("Hex")>
    Public Sub ASendThatCannotGoOutIsLoggedAsAnError(format As String)
        Using ui As New Ui()
            DirectCast(ui.Form.GroupBoxDataFormatTX.Controls("RadioButton" & format & "TX"), RadioButton).Checked = True
            ui.Form.TextBoxSend.Text = "41"
            ' /dev/ttyACM9 cannot be opened. Both the Send button and the CR button each raise a
            ' "Cannot open" message instead of logging a send.
            ui.Form.ToolStripComboBoxPort.Text = "/dev/ttyACM9"
            ui.Form.ButtonSend.PerformClick()
            ui.Form.ButtonCR.PerformClick()
            Assert.Equal(2, ui.Messages.Where(Function(message) message.StartsWith("Cannot open Serial Port")).Count())
            Assert.DoesNotContain("Data sent", ui.Log)

            ' The device holds the line with XOFF, so the write times out.
            ui.Form.ToolStripComboBoxPort.Text = "/dev/ttyACM0"
            ' With XOnXOff handshake, the XOFF byte the device writes holds the program's output,
            ' so the send must fail and log "Error ! ".
            ui.Form.ToolStripComboBoxHandshake.Text = "XOnXOff"
            ui.Form.ButtonOpen.PerformClick()
            Device.Write(New Byte() {&H13})
            ' Pumping first gives the program's end of the port time to receive the XOFF before
            ' the send starts.
            Ui.Pump(100)
            Try
                ui.Form.ButtonSend.PerformClick()
                Assert.EndsWith("Error ! " & vbLf, ui.Log)
            Finally
                ' XON is written in Finally, so the held output is released whatever the assertion
                ' does, before the form is disposed.
                Device.Write(New Byte() {&H11})
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ControlCharacterButtonsNeedADetectedPort()
        Using ui As New Ui()
            ' An empty port name counts as no detected port. The CR button then refuses with one
            ' message and writes nothing.
            ui.Form.ToolStripComboBoxPort.Text = ""
            ui.Form.ButtonCR.PerformClick()
            Assert.StartsWith("You cannot use this function because no Port Com has been detected", Assert.Single(ui.Messages))
            Assert.Empty(Device.Bytes(1, 300))
        End Using
    End Sub

    ''' <summary>
    ''' Each row shows how the bytes 41 42 appear in the log under one RX format. Only Hex ends with
    ''' a space.
    ''' </summary>
    <Theory>
    <InlineData("Bin", "01000001 01000010")>
    <InlineData("Oct", "101 102")>
    <InlineData("Dec", "65 66")>
    <InlineData("Hex", "41 42 ")>
    <InlineData("Ascii", "AB")>
    Public Sub ReceivedDataIsShownInTheRxFormat(format As String, shown As String)
        Using ui As New Ui()
            ui.Form.ButtonOpen.PerformClick()
            ' Discarding whatever is pending means the handler reads only the two bytes the device
            ' writes next.
            ui.Form.SerialPort.DiscardInBuffer()
            DirectCast(ui.Form.GroupBoxDataFormatRX.Controls("RadioButton" & format & "RX"), RadioButton).Checked = True
            Device.Write(New Byte() {&H41, &H42})
            ' Waiting until both bytes are readable lets a single DataReceived call see them
            ' together.
            ui.WaitForPort(2)
            ' RaiseFromPort runs the handler on a worker thread with cross-thread checks on, so
            ' the handler's updates to the form must go through the form's own thread. An
            ' exception on that thread is thrown again here.
            ui.RaiseFromPort("SerialPort_DataReceived", Nothing)
            Assert.EndsWith("Data received : " & shown & vbLf, ui.Log)
            Assert.True(Ui.IsOn(ui.Form.PictureBoxRXD))
            Ui.Pump(300)
            Assert.False(Ui.IsOn(ui.Form.PictureBoxRXD))
        End Using
    End Sub

    <Fact>
    Public Sub PinsFollowTheLinesThroughTheLoopback()
        Using ui As New Ui()
            ' Invoke calls the private click handler directly. With the port closed, the handler
            ' only shows a warning.
            ui.Invoke("PictureBoxDTR_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Serial Port must be opened before to use this function"}, ui.Messages)

            ui.Form.ButtonOpen.PerformClick()
            ' SerialPinChangedEventArgs has no public constructor, so the event arguments are
            ' built through reflection from a SerialPinChange value.
            Dim pinChanged = Sub(change As SerialPinChange) ui.RaiseFromPort("SerialPort_PinChanged",
                Activator.CreateInstance(GetType(SerialPinChangedEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Object() {change}, Nothing))
            ' Opening turned DTR and RTS on. One DsrChanged event logs DSR, CTS and CD together,
            ' so the handler reports all the input lines, not just the changed one.
            pinChanged(SerialPinChange.DsrChanged)
            Assert.Contains("Signal received : DSR ON " & vbLf & "Signal received : CTS ON " & vbLf & "Signal received : CD ON ", ui.Log)
            Assert.True(Ui.IsOn(ui.Form.PictureBoxDSR))

            Ui.Raise(ui.Form.PictureBoxDTR, "Click")
            Assert.False(ui.Form.SerialPort.DtrEnable)
            Assert.False(Ui.IsOn(ui.Form.PictureBoxDTR))
            Assert.EndsWith("Signal sent : DTR OFF " & vbLf, ui.Log)
            ' With DTR off, DSR and CD drop while CTS stays on. Through this loopback, DSR and CD
            ' follow DTR, and CTS follows RTS.
            pinChanged(SerialPinChange.DsrChanged)
            Assert.Contains("Signal received : DSR OFF " & vbLf & "Signal received : CD OFF ", ui.Log)
            Assert.False(Ui.IsOn(ui.Form.PictureBoxDSR))
            Assert.False(Ui.IsOn(ui.Form.PictureBoxCD))
            Assert.True(Ui.IsOn(ui.Form.PictureBoxCTS))

            Ui.Raise(ui.Form.PictureBoxRTS, "Click")
            Assert.EndsWith("Signal sent : RTS OFF " & vbLf, ui.Log)
            ' CTS now reads OFF, following the RTS that was just turned off.
            pinChanged(SerialPinChange.CtsChanged)
            Assert.Contains("Signal received : CTS OFF ", ui.Log)
            Ui.Raise(ui.Form.PictureBoxDTR, "Click")
            Assert.EndsWith("Signal sent : DTR ON " & vbLf, ui.Log)
        End Using
    End Sub

    <Fact>
    Public Sub DisplayDataOnlyLeavesOutLabelsAndLineBreaks()
        Using ui As New Ui()
            ui.Form.ButtonOpen.PerformClick()
            ui.Form.SerialPort.DiscardInBuffer()
            ' CheckBoxAffichage makes the log show the data alone, with no "Data sent" or "Data
            ' received" label and no line break.
            ui.Form.CheckBoxAffichage.Checked = True
            ui.Form.TextBoxSend.Text = "31 32"
            ui.Form.ButtonSend.PerformClick()
            Device.Write(New Byte() {&H41, &H42})
            ui.WaitForPort(2)
            ' Unlike RaiseFromPort, Invoke runs the handler on the test thread.
            ui.Invoke("SerialPort_DataReceived", ui.Form.SerialPort, Nothing)
            ' The last labelled line is "RTS ON" from opening. The sent "31 32 " and the received
            ' "AB" then run together after it.
            Assert.EndsWith("RTS ON " & vbLf & "31 32 AB", ui.Log)

            ui.Form.CheckBoxAffichage.Checked = False
            ui.Form.ButtonSend.PerformClick()
            ' Unchecking brings the labels back. The new line follows "AB" directly, because the
            ' unlabelled entries left no line break.
            Assert.EndsWith("31 32 ABData sent : 31 32 " & vbLf, ui.Log)
        End Using
    End Sub

End Class
