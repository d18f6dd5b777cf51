' Handles the terminal window's serial-port events: opening and closing the port from the toolbar
' settings, sending the send box's text as binary, octal, decimal, hexadecimal or ASCII bytes,
' switching the send and receive formats, and sending single control bytes 00 to 1F from dedicated
' buttons. Every log entry follows one pattern: ChaineData, TypeMessage and DataColor are set,
' then AfficheData is called, so all three must be assigned before each call. Send paths open the
' port through ButtonOpen_Click when it is closed, then pass bytes to SerialPortTransmission.
' DataFormatTX remembers the send box's current format so a format switch can convert its text.
Imports System.Math
Imports System.IO.Ports
Imports System.Text

Partial Public Class Form1
    Inherits Form

#Region "Methods"

    ''' <summary>
    ''' Opens the port with whatever the toolbar combo boxes hold, then raises DTR and RTS and
    ''' starts TimerPin; any parse or open failure lands in the Catch and shows a message box rather
    ''' than propagating to the caller.
    ''' </summary>
    Private Sub ButtonOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOpen.Click
        ' An empty port box is the case where no port was detected; the open, close and send paths
        ' all test it before touching SerialPort.
        If ToolStripComboBoxPort.Text <> "" Then
            Try
                ' An already open port is closed and its pin indicators reset first, so a second
                ' Open click applies changed settings instead of failing on a busy port.
                If SerialPort.IsOpen Then

                    SerialPort.Close()

                    InitialisePins()

                End If

                ' Each combo box text is parsed directly: baud rate and data bits must be
                ' integers, and parity and stop bits must match a Parity or StopBits member name
                ' such as None or One, otherwise Parse throws and the Catch reports it. The new
                ' port object replaces the SerialPort field that the rest of the form uses.
                SerialPort = My.Computer.Ports.OpenSerialPort(ToolStripComboBoxPort.Text, Integer.Parse(ToolStripComboBoxBauds.Text), _
                                CType([Enum].Parse(GetType(Parity), ToolStripComboBoxParite.Text), Parity), Integer.Parse(ToolStripComboBoxDataBits.Text), _
                                CType([Enum].Parse(GetType(StopBits), ToolStripComboBoxStopBits.Text), StopBits))

                With SerialPort
                    ' Reads and writes that cannot finish within half a second throw
                    ' TimeoutException instead of blocking the UI thread.
                    .ReadTimeout = 500 'milliseconds
                    .WriteTimeout = 500 'milliseconds
                    ' Handshake is parsed the same way as parity, and is applied to the port after
                    ' it has been opened.
                    .Handshake = CType([Enum].Parse(GetType(Handshake), ToolStripComboBoxHandshake.Text), Handshake)
                    ' ReceivedBytesThreshold keeps its default of 1, which raises DataReceived as soon
                    ' as a single byte is waiting; Mono's setter throws NotImplementedException, so it
                    ' is not set.

                End With

                ' SerialPortExiste mirrors the port's open state right after opening.
                If SerialPort.IsOpen Then

                    SerialPortExiste = True

                Else

                    SerialPortExiste = False

                End If

                ' The status bar shows the full settings including the encoding, while the log
                ' entry below leaves the encoding out.
                ToolStripStatusLabel.Text = "Serial Port " & SerialPort.PortName & " opened " & _
                                            My.Computer.Clock.LocalTime.ToLongDateString & " " & My.Computer.Clock.LocalTime.ToLongTimeString & _
                                            ", BaudRate " & SerialPort.BaudRate.ToString & _
                                            ", DataBits " & SerialPort.DataBits.ToString & _
                                            ", Parity " & SerialPort.Parity.ToString & _
                                            ", StopBits " & SerialPort.StopBits.ToString & _
                                            ", Handshake " & SerialPort.Handshake.ToString & _
                                            ", Encoding " & SerialPort.Encoding.ToString

                ' ChaineData is cleared so the log line consists of TypeMessage alone, in white
                ' like the other status entries; green marks signals and data.
                ChaineData = ""

                TypeMessage = "Serial Port " & SerialPort.PortName & " opened " & _
                                            My.Computer.Clock.LocalTime.ToLongDateString & " " & My.Computer.Clock.LocalTime.ToLongTimeString & _
                                            ", BaudRate " & SerialPort.BaudRate.ToString & _
                                            ", DataBits " & SerialPort.DataBits.ToString & _
                                            ", Parity " & SerialPort.Parity.ToString & _
                                            ", StopBits " & SerialPort.StopBits.ToString & _
                                            ", Handshake " & SerialPort.Handshake.ToString
                DataColor = Color.White
                AfficheData()

                ' DTR and then RTS are raised on open, each with its picture, flag and green log
                ' line, so the pin display agrees with the port from the start.
                SerialPort.DtrEnable = True

                PictureBoxDTR.Image = My.Resources.PinOn

                DtrOn = True

                ChaineData = "DTR ON "

                TypeMessage = "Signal sent : "

                DataColor = Color.LimeGreen

                AfficheData()

                SerialPort.RtsEnable = True

                PictureBoxRTS.Image = My.Resources.PinOn

                RtsOn = True

                ChaineData = "RTS ON "

                TypeMessage = "Signal sent : "

                DataColor = Color.LimeGreen

                AfficheData()

                ' TimerPin is started only after a successful open and stopped in
                ' ButtonClose_Click, so its ticks cover the time the port is open.
                TimerPin.Enabled = True

                TimerPin.Start()

            Catch ex As Exception

                ' The message reads the SerialPort field's properties; if OpenSerialPort itself
                ' threw, the field still holds the previously assigned port object, so the values
                ' shown are that object's.
                MsgBox("Cannot open Serial Port " & SerialPort.PortName & ", " & _
                       "BaudRate " & SerialPort.BaudRate.ToString & _
                       ", DataBits " & SerialPort.DataBits.ToString & _
                       ", Parity " & SerialPort.Parity.ToString & _
                       ", StopBits " & SerialPort.StopBits.ToString & _
                       ", Handshake " & SerialPort.Handshake.ToString & "." _
                       , MsgBoxStyle.OkOnly, "ButtonOpen_Click")

            End Try

            ' Focus returns to the send box whether or not the open succeeded.
            TextBoxSend.Focus()

        Else

            MsgBox("You cannot use this function because no Port Com has been detected on this PC." & RetourLigne & "Please install a Port Com on your PC and click the New Session button.")

        End If

    End Sub

    ''' <summary>
    ''' Closing mirrors opening: the port is closed and pins reset, DTR and RTS are dropped with
    ''' green log lines, a white closed entry is logged, and TimerPin is stopped.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClose.Click
        'SerialPort close
        If ToolStripComboBoxPort.Text <> "" Then
            If SerialPort.IsOpen Then

                SerialPort.Close()

                InitialisePins()


                ' These assignments come after Close, so they change only the stored setting of
                ' the closed port object; the pictures and flags are what show both lines as off.
                SerialPort.DtrEnable = False

                PictureBoxDTR.Image = My.Resources.PinOff

                DtrOn = False

                ChaineData = "DTR OFF "

                TypeMessage = "Signal sent : "

                DataColor = Color.LimeGreen

                AfficheData()

                SerialPort.RtsEnable = False

                PictureBoxRTS.Image = My.Resources.PinOff

                RtsOn = False

                ChaineData = "RTS OFF "

                TypeMessage = "Signal sent : "

                DataColor = Color.LimeGreen

                AfficheData()

                ' The status bar gets a short closed message, while the log gets a timestamped
                ' one.
                ToolStripStatusLabel.Text = "Serial Port " & SerialPort.PortName & " closed."

                ChaineData = ""

                TypeMessage = "Serial Port " & SerialPort.PortName & " closed " & _
                                            My.Computer.Clock.LocalTime.ToLongDateString & " " & My.Computer.Clock.LocalTime.ToLongTimeString

                DataColor = Color.White

                AfficheData()

                'Timer disabled
                TimerPin.Enabled = False
                TimerPin.Stop()

            Else

                ' Closing an already closed port only warns; pins and timer are left as they are.
                MsgBox("Serial Port " & SerialPort.PortName & " already closed.", MsgBoxStyle.OkOnly, "ButtonClose_Click")

            End If
        Else

            MsgBox("You cannot use this function because no Port Com has been detected on this PC." & RetourLigne & "Please install a Port Com on your PC and click the New Session button.")

        End If

    End Sub

    ''' <summary>
    ''' Empties the send box and puts the delay, repeat and interval boxes back to 0, then returns
    ''' focus for typing.
    ''' </summary>
    Private Sub ButtonClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClear.Click
        TextBoxSend.Text = ""
        TextBoxDelay.Text = "0"
        TextBoxRepeat.Text = "0"
        TextBoxInterval.Text = "0"
        TextBoxSend.Focus()
    End Sub

    ''' <summary>
    ''' Turns the send box's text into bytes according to the checked TX format and transmits them,
    ''' logging any failure as a white error line instead of throwing.
    ''' </summary>
    Private Sub ButtonSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSend.Click
        If ToolStripComboBoxPort.Text <> "" Then
            If Not SerialPort.IsOpen Then

                ' A send with the port closed first opens it with the current toolbar settings, and
                ' stops if it cannot.
                ButtonOpen_Click(Nothing, Nothing)
                If Not SerialPort.IsOpen Then Exit Sub

            End If

            ' An empty send box sends and logs nothing.
            If TextBoxSend.Text = "" Then
                Exit Sub
            End If

            ' Each non-ASCII branch first turns the text into a hex string, then into bytes,
            ' checking ChaineValide after each step; the flag is read right after each conversion
            ' call, so it carries that call's verdict. Binary 00001111, octal 17, decimal 15 and
            ' hex 0F all stand for the same byte, as the group box captions show.
            If RadioButtonBinTX.Checked Then

                Try

                    Dim ChaineHex As String = BinToHex(TextBoxSend.Text)

                    ' Failures are reported per stage, so the user can tell whether the binary
                    ' text or the derived hex string was rejected.
                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for binary data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                    ' The flag is checked again after HexToByte, with a hex-specific message,
                    ' before anything reaches the port.
                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for hexadecimal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    ' SerialPortTransmission only receives bytes that passed both checks.
                    SerialPortTransmission(ChaineOctet)

                Catch ex As Exception
                    ChaineData = ""
                    TypeMessage = "Error ! "
                    DataColor = Color.White
                    AfficheData()
                End Try

            ElseIf RadioButtonOctTX.Checked Then

                ' Same two-stage path as the binary branch, starting from OctToHex; octal 377 is
                ' 3·64 + 7·8 + 7 = 255, the byte hex FF.
                Try

                    Dim ChaineHex As String = OctToHex(TextBoxSend.Text)

                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for octal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for hexadecimal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    SerialPortTransmission(ChaineOctet)

                Catch ex As Exception
                    ChaineData = ""
                    TypeMessage = "Error ! "
                    DataColor = Color.White
                    AfficheData()
                End Try

            ElseIf RadioButtonDecTX.Checked Then

                ' Decimal text takes the same two-stage path through DecToHex; decimal 255 becomes
                ' hex FF and then the byte 255.
                Try

                    Dim ChaineHex As String = DecToHex(TextBoxSend.Text)

                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for decimal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for hexadecimal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    SerialPortTransmission(ChaineOctet)

                Catch ex As Exception
                    ChaineData = ""
                    TypeMessage = "Error ! "
                    DataColor = Color.White
                    AfficheData()
                End Try
            ElseIf RadioButtonHexTX.Checked Then

                ' Hexadecimal text needs only one conversion, so there is a single validity check.
                Try

                    Dim ChaineOctet As Byte() = HexToByte(TextBoxSend.Text)

                    If Not ChaineValide Then
                        ChaineData = ""
                        TypeMessage = "Error ! Invalid format for hexadecimal data "
                        DataColor = Color.White
                        AfficheData()
                        Exit Sub
                    End If

                    SerialPortTransmission(ChaineOctet)

                Catch ex As Exception
                    ChaineData = ""
                    TypeMessage = "Error ! "
                    DataColor = Color.White
                    AfficheData()
                End Try
            ElseIf RadioButtonAsciiTX.Checked Then

                ' ASCII text skips the byte conversions and SerialPortTransmission: the string is
                ' written straight to the port, encoded by SerialPort.Encoding, and logged here in
                ' green with the TXD indicator lit.
                Try
                    PictureBoxTXD.Image = My.Resources.PinOn

                    TxdOn = True

                    SerialPort.Write(TextBoxSend.Text)
                    ChaineData = TextBoxSend.Text
                    TypeMessage = "Data sent : "
                    DataColor = Color.LimeGreen
                    AfficheData()
                Catch ex As Exception
                    ChaineData = ""
                    TypeMessage = "Error ! "
                    DataColor = Color.White
                    AfficheData()
                End Try

            Else
                ' With no TX format checked nothing is sent; the caret is moved to the end of the
                ' text instead.
                TextBoxSend.SelectionStart = Len(TextBoxSend.Text)
                TextBoxSend.SelectionLength = 0
                TextBoxSend.Focus()
            End If

        Else

            MsgBox("You cannot use this function because no Port Com has been detected on this PC." & RetourLigne & "Please install a Port Com on your PC and click the New Session button.")

        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button turning off as well as the one turning on, so the
    ''' Checked test limits the work to the newly selected format. DataFormatTX still names the old
    ''' format here and picks the branch that converts the current text through hex and bytes into
    ''' binary; it is updated only after the conversion.
    ''' </summary>
    Private Sub RadioButtonBinTX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonBinTX.CheckedChanged

        Dim ChaineHex As String = ""

        If RadioButtonBinTX.Checked Then

            If DataFormatTX = "Oct" Then

                ChaineHex = OctToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToBin(ChaineOctet)

            ElseIf DataFormatTX = "Dec" Then

                ChaineHex = DecToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToBin(ChaineOctet)

            ElseIf DataFormatTX = "Hex" Then

                Dim ChaineOctet As Byte() = HexToByte(TextBoxSend.Text)

                TextBoxSend.Text = ByteToBin(ChaineOctet)

            ElseIf DataFormatTX = "Ascii" Then

                ' For ASCII input the hex form is held in ChaineSendHex and rebuilt from the text
                ' only when FormatOriginal is Ascii; otherwise the stored hex string is reused as
                ' it stands.
                If FormatOriginal = "Ascii" Then ChaineSendHex = AsciiToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineSendHex)

                TextBoxSend.Text = ByteToBin(ChaineOctet)

            End If

            ' When DataFormatTX already reads Bin no branch matches, so the text is left untouched
            ' and only the caption and log line are refreshed.
            DataFormatTX = "Bin"
            GroupBoxSend.Text = "Bytes to send (Binary example:00000000 00001111 11111111)"

            ChaineData = ""

            TypeMessage = "Data format TX changed to Binary "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Same conversion scheme as the binary handler but producing octal; hex 0F FF becomes 17 377,
    ''' since 15 = 1·8 + 7 and 255 = 3·64 + 7·8 + 7.
    ''' </summary>
    Private Sub RadioButtonOctTX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonOctTX.CheckedChanged

        Dim ChaineHex As String = ""

        If RadioButtonOctTX.Checked Then

            If DataFormatTX = "Bin" Then

                ChaineHex = BinToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToOct(ChaineOctet)

            ElseIf DataFormatTX = "Dec" Then

                ChaineHex = DecToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToOct(ChaineOctet)

            ElseIf DataFormatTX = "Hex" Then

                Dim ChaineOctet As Byte() = HexToByte(TextBoxSend.Text)

                TextBoxSend.Text = ByteToOct(ChaineOctet)

            ElseIf DataFormatTX = "Ascii" Then

                ' ChaineSendHex is reused for ASCII input unless FormatOriginal is Ascii, as in
                ' the binary handler.
                If FormatOriginal = "Ascii" Then ChaineSendHex = AsciiToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineSendHex)

                TextBoxSend.Text = ByteToOct(ChaineOctet)

            End If

            DataFormatTX = "Oct"
            GroupBoxSend.Text = "Bytes to send (Octal example:00 17 377)"

            ChaineData = ""

            TypeMessage = "Data format TX changed to Octal "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Converts the current text to decimal; binary 11111111 becomes the byte 255 and then the
    ''' decimal text 255.
    ''' </summary>
    Private Sub RadioButtonDecTX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonDecTX.CheckedChanged

        Dim ChaineHex As String = ""

        If RadioButtonDecTX.Checked Then

            If DataFormatTX = "Bin" Then

                ChaineHex = BinToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToDec(ChaineOctet)

            ElseIf DataFormatTX = "Oct" Then

                ChaineHex = OctToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToDec(ChaineOctet)

            ElseIf DataFormatTX = "Hex" Then

                Dim ChaineOctet As Byte() = HexToByte(TextBoxSend.Text)

                TextBoxSend.Text = ByteToDec(ChaineOctet)

            ElseIf DataFormatTX = "Ascii" Then

                If FormatOriginal = "Ascii" Then ChaineSendHex = AsciiToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineSendHex)

                TextBoxSend.Text = ByteToDec(ChaineOctet)

            End If

            DataFormatTX = "Dec"
            GroupBoxSend.Text = "Bytes to send (Decimal example:0 15 255)"

            ChaineData = ""

            TypeMessage = "Data format TX changed to Decimal "

            DataColor = Color.White

            AfficheData()


        End If

    End Sub

    ''' <summary>
    ''' Converts to hexadecimal: the old text goes through its own ToHex function, then HexToByte
    ''' and ByteToHex, so decimal 15 255 ends as 0F FF; Hex text is left as is because no Hex branch
    ''' exists here.
    ''' </summary>
    Private Sub RadioButtonHexTX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonHexTX.CheckedChanged

        Dim ChaineHex As String = ""

        If RadioButtonHexTX.Checked Then

            If DataFormatTX = "Bin" Then

                ChaineHex = BinToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToHex(ChaineOctet)

            ElseIf DataFormatTX = "Oct" Then

                ChaineHex = OctToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToHex(ChaineOctet)

            ElseIf DataFormatTX = "Dec" Then

                ChaineHex = DecToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ByteToHex(ChaineOctet)

            ElseIf DataFormatTX = "Ascii" Then

                If FormatOriginal = "Ascii" Then ChaineSendHex = AsciiToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineSendHex)

                TextBoxSend.Text = ByteToHex(ChaineOctet)

            End If

            DataFormatTX = "Hex"
            GroupBoxSend.Text = "Bytes to send (Hexadecimal example:00 0F FF)"

            ChaineData = ""

            TypeMessage = "Data format TX changed to Hexadecimal "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Converts the current text into characters with ChaineHexToAscii, which takes the byte array;
    ''' with no Ascii branch, reselecting Ascii leaves the text unchanged, and this handler does not
    ''' update ChaineSendHex.
    ''' </summary>
    Private Sub RadioButtonAsciiTX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonAsciiTX.CheckedChanged

        Dim ChaineHex As String = ""

        If RadioButtonAsciiTX.Checked Then

            If DataFormatTX = "Bin" Then

                ChaineHex = BinToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ChaineHexToAscii(ChaineOctet)

            ElseIf DataFormatTX = "Oct" Then

                ChaineHex = OctToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ChaineHexToAscii(ChaineOctet)

            ElseIf DataFormatTX = "Dec" Then

                ChaineHex = DecToHex(TextBoxSend.Text)

                Dim ChaineOctet As Byte() = HexToByte(ChaineHex)

                TextBoxSend.Text = ChaineHexToAscii(ChaineOctet)

            ElseIf DataFormatTX = "Hex" Then

                Dim ChaineOctet As Byte() = HexToByte(TextBoxSend.Text)

                TextBoxSend.Text = ChaineHexToAscii(ChaineOctet)

            End If

            DataFormatTX = "Ascii"
            GroupBoxSend.Text = "Bytes to send (Ascii example:abcdefghijk...)"

            ChaineData = ""

            TypeMessage = "Data format TX changed to Ascii "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Receive-side handlers only store the chosen format in DataFormatRX and log the change;
    ''' nothing already displayed is converted here.
    ''' </summary>
    Private Sub RadioButtonBinRX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonBinRX.CheckedChanged

        If RadioButtonBinRX.Checked Then

            DataFormatRX = "Bin"

            ChaineData = ""

            TypeMessage = "Data format RX changed to Binary "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Records octal as the receive format, following the binary RX handler.
    ''' </summary>
    Private Sub RadioButtonOctRX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonOctRX.CheckedChanged

        If RadioButtonOctRX.Checked Then

            DataFormatRX = "Oct"

            ChaineData = ""

            TypeMessage = "Data format RX changed to Octal "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Records decimal as the receive format, following the binary RX handler.
    ''' </summary>
    Private Sub RadioButtonDecRX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonDecRX.CheckedChanged

        If RadioButtonDecRX.Checked Then

            DataFormatRX = "Dec"

            ChaineData = ""

            TypeMessage = "Data format RX changed to Decimal "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Records hexadecimal as the receive format, following the binary RX handler.
    ''' </summary>
    Private Sub RadioButtonHexRX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonHexRX.CheckedChanged

        If RadioButtonHexRX.Checked Then

            DataFormatRX = "Hex"

            ChaineData = ""

            TypeMessage = "Data format RX changed to Hexadecimal "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Records ASCII as the receive format, following the binary RX handler.
    ''' </summary>
    Private Sub RadioButtonAsciiRX_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonAsciiRX.CheckedChanged

        If RadioButtonAsciiRX.Checked Then

            DataFormatRX = "Ascii"

            ChaineData = ""

            TypeMessage = "Data format RX changed to Ascii "

            DataColor = Color.White

            AfficheData()

        End If

    End Sub

    ''' <summary>
    ''' Each control button sets ButtonCaption to its own text plus a space and sends one byte given
    ''' as two hex digits, from 00 through 1F; the caption must be set before SendCommand, which
    ''' clears it afterwards.
    ''' </summary>
    Private Sub ButtonNUL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNUL.Click
        ButtonCaption = ButtonNUL.Text & " "
        SendCommand("00")
    End Sub

    Private Sub ButtonSOH_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSOH.Click
        ButtonCaption = ButtonSOH.Text & " "
        SendCommand("01")
    End Sub

    Private Sub ButtonSTX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSTX.Click
        ButtonCaption = ButtonSTX.Text & " "
        SendCommand("02")
    End Sub

    Private Sub ButtonETX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonETX.Click
        ButtonCaption = ButtonETX.Text & " "
        SendCommand("03")
    End Sub

    Private Sub ButtonEOT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEOT.Click
        ButtonCaption = ButtonEOT.Text & " "
        SendCommand("04")
    End Sub

    Private Sub ButtonENQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonENQ.Click
        ButtonCaption = ButtonENQ.Text & " "
        SendCommand("05")
    End Sub

    Private Sub ButtonACK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonACK.Click
        ButtonCaption = ButtonACK.Text & " "
        SendCommand("06")
    End Sub

    Private Sub ButtonBEL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBEL.Click
        ButtonCaption = ButtonBEL.Text & " "
        SendCommand("07")
    End Sub

    Private Sub ButtonBS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBS.Click
        ButtonCaption = ButtonBS.Text & " "
        SendCommand("08")
    End Sub

    Private Sub ButtonHT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHT.Click
        ButtonCaption = ButtonHT.Text & " "
        SendCommand("09")
    End Sub

    Private Sub ButtonLF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLF.Click
        ButtonCaption = ButtonLF.Text & " "
        ' 0A is the ASCII line feed, decimal 10.
        SendCommand("0A")
    End Sub

    Private Sub ButtonVT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonVT.Click
        ButtonCaption = ButtonVT.Text & " "
        SendCommand("0B")
    End Sub

    Private Sub ButtonFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFF.Click
        ButtonCaption = ButtonFF.Text & " "
        SendCommand("0C")
    End Sub

    Private Sub ButtonCR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCR.Click
        ButtonCaption = ButtonCR.Text & " "
        ' 0D is the ASCII carriage return, decimal 13.
        SendCommand("0D")
    End Sub

    Private Sub ButtonSO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSO.Click
        ButtonCaption = ButtonSO.Text & " "
        SendCommand("0E")
    End Sub

    Private Sub ButtonSI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSI.Click
        ButtonCaption = ButtonSI.Text & " "
        SendCommand("0F")
    End Sub

    Private Sub ButtonDLE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDLE.Click
        ButtonCaption = ButtonDLE.Text & " "
        SendCommand("10")
    End Sub

    Private Sub ButtonDC1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDC1.Click
        ButtonCaption = ButtonDC1.Text & " "
        SendCommand("11")
    End Sub

    Private Sub ButtonDC2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDC2.Click
        ButtonCaption = ButtonDC2.Text & " "
        SendCommand("12")
    End Sub

    Private Sub ButtonDC3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDC3.Click
        ButtonCaption = ButtonDC3.Text & " "
        SendCommand("13")
    End Sub

    Private Sub ButtonDC4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDC4.Click
        ButtonCaption = ButtonDC4.Text & " "
        SendCommand("14")
    End Sub

    Private Sub ButtonNAK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNAK.Click
        ButtonCaption = ButtonNAK.Text & " "
        SendCommand("15")
    End Sub

    Private Sub ButtonSYN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSYN.Click
        ButtonCaption = ButtonSYN.Text & " "
        SendCommand("16")
    End Sub

    Private Sub ButtonETB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonETB.Click
        ButtonCaption = ButtonETB.Text & " "
        SendCommand("17")
    End Sub

    Private Sub ButtonCAN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCAN.Click
        ButtonCaption = ButtonCAN.Text & " "
        SendCommand("18")
    End Sub

    Private Sub ButtonEM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEM.Click
        ButtonCaption = ButtonEM.Text & " "
        SendCommand("19")
    End Sub

    Private Sub ButtonSUB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSUB.Click
        ButtonCaption = ButtonSUB.Text & " "
        SendCommand("1A")
    End Sub

    Private Sub ButtonESC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonESC.Click
        ButtonCaption = ButtonESC.Text & " "
        ' 1B is the ASCII escape character, decimal 27.
        SendCommand("1B")
    End Sub

    Private Sub ButtonFS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFS.Click
        ButtonCaption = ButtonFS.Text & " "
        SendCommand("1C")
    End Sub

    Private Sub ButtonGS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonGS.Click
        ButtonCaption = ButtonGS.Text & " "
        SendCommand("1D")
    End Sub

    Private Sub ButtonRS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRS.Click
        ButtonCaption = ButtonRS.Text & " "
        SendCommand("1E")
    End Sub

    Private Sub ButtonUS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonUS.Click
        ButtonCaption = ButtonUS.Text & " "
        SendCommand("1F")
    End Sub

    ''' <summary>
    ''' Sends the one byte of a control-character button, given as two hex digits, through the
    ''' transmission and log of the Send button, opening the port first when it is closed.
    ''' </summary>
    Private Sub SendCommand(ByVal ChaineHex As String)

        ' With no port detected only the message box appears, and ButtonCaption is still cleared
        ' below.
        If ToolStripComboBoxPort.Text <> "" Then

            ' A closed port is opened with the toolbar settings; if that fails, the IsOpen test
            ' below skips the send, leaving the open failure's own message box as the only report.
            If Not SerialPort.IsOpen Then ButtonOpen_Click(Nothing, Nothing)

            ' HexToByte turns the two digits into a one-byte array, so 1B becomes the single byte
            ' 27.
            If SerialPort.IsOpen Then SerialPortTransmission(HexToByte(ChaineHex))

        Else

            MsgBox("You cannot use this function because no Port Com has been detected on this PC." & RetourLigne & "Please install a Port Com on your PC and click the New Session button.")

        End If

        ' The caption belongs to this click only, so later sends are logged without it.
        ButtonCaption = ""

    End Sub

#End Region

End Class
