Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.IO.Ports
Imports System.Drawing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' This returns the text between the first ChaineAvant and the next ChaineApres, ignoring case.
    ''' It returns "" when ChaineAvant is absent, and the rest of the string when ChaineApres is
    ''' empty or not found. For example, ("a[b]c", "[", "]"): pos = 3 and fin = 4, giving "b".
    ''' </summary>
    Public Function Entre(ByVal ChaineEntre As String, ByVal ChaineAvant As String, ByVal ChaineApres As String)
        Dim pos As Integer = 1
        Dim fin As Integer
        If InStr(1, ChaineEntre, ChaineAvant, CompareMethod.Text) > 0 Then pos = InStr(1, ChaineEntre, ChaineAvant, CompareMethod.Text) + Len(ChaineAvant) Else Return ""
        ' Len + 1 makes Mid take every character up to the end.
        fin = Len(ChaineEntre) + 1
        If ChaineApres <> "" Then
            If InStr(pos, ChaineEntre, ChaineApres, CompareMethod.Text) Then
                fin = InStr(pos, ChaineEntre, ChaineApres, CompareMethod.Text)
                If fin = 0 Then Return ""
            End If
        End If
        Entre = Mid(ChaineEntre, pos, fin - pos)

    End Function

    ''' <summary>
    ''' Empty input returns Nothing with ChaineValide True. An odd length returns Nothing with
    ''' ChaineValide False. Characters that are not hex digits make Convert.ToByte raise an
    ''' exception.
    ''' </summary>
    Private Function HexToByte(ByVal ChaineHex As String) As Byte()

        ' Si ChaineHex est vide, retourner Nothing et sortir.
        If ChaineHex <> "" Then
            'Replacing the Vbcrlf by a space character   
            ChaineHex = Replace(ChaineHex, RetourLigne, " ")

            'Removing spaces between bytes  
            ChaineHex = ChaineHex.Replace(" ", "")

            'if there is an odd number of character in the string, impossible to convert, end of the function 
            If ChaineHex.Length Mod 2 = 0 Then
                ' After the spaces are removed, "0A FF" becomes "0AFF": length 4, so 2 bytes.
                Dim byteHex(ChaineHex.Length / 2 - 1) As Byte ' Lors de la création de ByteHex on lui donne la dimension maximale

                ' Pour chaque groupe de 2 caractères, convertir depuis de la valeur hexadécimale et l'insérer dans le tableau.
                For i As Integer = 0 To ChaineHex.Length - 1 Step 2
                    ' i is always even, so i / 2 is a whole index.
                    byteHex(i / 2) = Convert.ToByte(ChaineHex.Substring(i, 2), 16)
                Next

                ChaineValide = True
                Return byteHex
            Else
                ChaineValide = False
                Return Nothing
            End If

        Else
            ChaineValide = True
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Each byte becomes 8 bits, most significant first, separated by spaces. For example, 5 gives
    ''' "00000101".
    ''' </summary>
    Private Function ByteToBin(ByVal TableauByte As Byte()) As String


        'If TableauByte is empty, returning 0 (empty string)and exiting
        If TableauByte Is Nothing Then Return ""

        Dim ChaineBin As String = ""
        For Each ByteFromCom As Byte In TableauByte
            ChaineBin &= HexToBin(Convert.ToString(ByteFromCom, 16)) & " "

        Next
        ' Trim removes the trailing separator.
        Return Trim(ChaineBin)
    End Function

    Private Function ByteToOct(ByVal TableauByte As Byte()) As String


        'If TableauByte is empty, returning 0 (empty string)and exiting
        If TableauByte Is Nothing Then Return ""

        Dim ChaineOct As String = ""
        For Each ByteFromCom As Byte In TableauByte
            ChaineOct &= Convert.ToString(ByteFromCom, 8) & " "

        Next
        Return Trim(ChaineOct)
    End Function

    Private Function ByteToDec(ByVal TableauByte As Byte()) As String


        'If TableauByte is empty, returning 0 (empty string)and exiting
        If TableauByte Is Nothing Then Return ""

        Dim ChaineDec As String = ""
        For Each ByteFromCom As Byte In TableauByte
            ChaineDec &= Convert.ToString(ByteFromCom, 10) & " "

        Next
        Return Trim(ChaineDec)
    End Function

    Private Function ByteToHex(ByVal comByte As Byte()) As String


        'If comByte is vide, returning 0 (empty string)and exiting
        If comByte Is Nothing Then Return ""
        Dim builder As New System.Text.StringBuilder(comByte.Length * 3)
        ' Créer une StringBuilder rempli des octets en sortie
        For Each octet As Byte In comByte
            ' PadLeft gives two digits and PadRight adds the separator. For example, 10 gives "a",
            ' then "0a", then "0a ", and ToUpper makes it "0A ". The last separator is kept,
            ' unlike in the other formats.
            builder.Append(Convert.ToString(octet, 16).PadLeft(2, "0"c).PadRight(3, " "c)) ' Convertir en hexa
        Next
        Return builder.ToString.ToUpper

    End Function

    ''' <summary>
    ''' Every word must be exactly eight 0 or 1 characters. The result is hex digits with no
    ''' separators, ready for HexToByte. For example, "00001010 11111111" gives "0AFF".
    ''' </summary>
    Private Function BinToHex(ByVal ChaineBinaire As String) As String

        If ChaineBinaire = "" Then Return ""
        BinToHex = ""
        ChaineValide = True

        'Replacing the Vbcrlf by a space character   
        ChaineBinaire = Replace(ChaineBinaire, RetourLigne, " ")

        'Removing spaces at the beginning and the end of the string     
        ChaineBinaire = Trim(ChaineBinaire)

        'Building an array. If a space is found in the string, it is the separator     
        Dim ArrayOfWord() As String = ChaineBinaire.Split(" "c)

        'Parcour du tableau
        For iWord As Integer = 0 To ArrayOfWord.Count - 1

            'Verification that each word is compose of 8 characters
            If Len(ArrayOfWord(iWord)) <> 8 Then
                ' Any invalid word discards the whole result, not only that word.
                ChaineValide = False
                Return Nothing
            End If

            Dim ValeurDuMot As Integer = 0

            'Verification of the first digit
            If Mid(ArrayOfWord(iWord), 1, 1) = "1" Then
                ValeurDuMot += 128
            ElseIf Mid(ArrayOfWord(iWord), 1, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the second digit
            If Mid(ArrayOfWord(iWord), 2, 1) = "1" Then
                ValeurDuMot += 64

            ElseIf Mid(ArrayOfWord(iWord), 2, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the third digit
            If Mid(ArrayOfWord(iWord), 3, 1) = "1" Then
                ValeurDuMot += 32
            ElseIf Mid(ArrayOfWord(iWord), 3, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If


            'Verification of the fourth digit
            If Mid(ArrayOfWord(iWord), 4, 1) = "1" Then
                ValeurDuMot += 16

            ElseIf Mid(ArrayOfWord(iWord), 4, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the fifth digit
            If Mid(ArrayOfWord(iWord), 5, 1) = "1" Then
                ValeurDuMot += 8

            ElseIf Mid(ArrayOfWord(iWord), 5, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the sixth digit
            If Mid(ArrayOfWord(iWord), 6, 1) = "1" Then
                ValeurDuMot += 4

            ElseIf Mid(ArrayOfWord(iWord), 6, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the seventh digit
            If Mid(ArrayOfWord(iWord), 7, 1) = "1" Then
                ValeurDuMot += 2

            ElseIf Mid(ArrayOfWord(iWord), 7, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            'Verification of the last digit
            If Mid(ArrayOfWord(iWord), 8, 1) = "1" Then
                ValeurDuMot += 1

            ElseIf Mid(ArrayOfWord(iWord), 8, 1) = "0" Then

            Else
                ChaineValide = False
                Return Nothing
            End If

            ' Hex adds no leading zero, so "00" is prefixed and the last two characters kept. For
            ' example, 10 gives "A", then "00A", then "0A".
            BinToHex &= Strings.Right("00" & Hex(ValeurDuMot), 2)

        Next iWord

    End Function

    ''' <summary>
    ''' Only the digits 0 to 7 (codes 48 to 55) are accepted. Each word must be at most 255. For
    ''' example, "377" gives "FF", and "400" (256) is rejected.
    ''' </summary>
    Private Function OctToHex(ByVal ChaineOctal As String) As String

        If ChaineOctal = "" Then Return ""
        OctToHex = ""
        ChaineValide = True


        'Replacing the Vbcrlf by a space character   
        ChaineOctal = Replace(ChaineOctal, RetourLigne, " ")

        'Removing spaces at the beginning and the end of the string     
        ChaineOctal = Trim(ChaineOctal)

        'Building an array. If a space is found in the string, it is the separator 
        Dim ArrayOfWord() As String = ChaineOctal.Split(" "c)

        'Parcour du tableau
        For iWord As Integer = 0 To ArrayOfWord.Count - 1

            'Verification that each Word in the array is a number
            For jChar As Integer = 1 To Len(ArrayOfWord(iWord))
                If Asc(Mid(ArrayOfWord(iWord), jChar, 1)) < 48 Or Asc(Mid(ArrayOfWord(iWord), jChar, 1)) > 55 Then
                    ChaineValide = False
                    Return Nothing
                End If
            Next jChar

            ' An empty word (two spaces in a row) or more than three digits after the leading zeros
            ' cannot be a byte, and would make the conversion below throw.
            If ArrayOfWord(iWord) = "" Or Len(ArrayOfWord(iWord).TrimStart("0"c)) > 3 Then
                ChaineValide = False
                Return Nothing
            End If

            ' The "&O" prefix makes the conversion read the word as octal.
            Dim ValeurDuMot As Integer = CType("&O" + ArrayOfWord(iWord), Integer)
            'Is the value between 0 and 255 ?
            If ValeurDuMot < 0 Or ValeurDuMot > 255 Then
                ChaineValide = False
                Return Nothing
            End If
            OctToHex &= Strings.Right("00" & Hex(ValeurDuMot), 2)

        Next iWord

    End Function


    ''' <summary>
    ''' Only the digits 0 to 9 (codes 48 to 57) are accepted. For example, "255" gives "FF", and
    ''' "256" is rejected.
    ''' </summary>
    Private Function DecToHex(ByVal ChaineDecimal As String) As String


        If ChaineDecimal = "" Then Return ""

        DecToHex = ""
        ChaineValide = True

        'Replacing the Vbcrlf by a space character 
        ChaineDecimal = Replace(ChaineDecimal, RetourLigne, " ")

        'Removing spaces at the beginning and the end of the string
        ChaineDecimal = Trim(ChaineDecimal)

        'Building an array. If a space is found in the string, it is the separator 
        Dim ArrayOfWord() As String = ChaineDecimal.Split(" "c)

        'Parcour du tableau
        For iWord As Integer = 0 To ArrayOfWord.Count - 1

            'Verification that each Word in the array is a number
            For jChar As Integer = 1 To Len(ArrayOfWord(iWord))
                If Asc(Mid(ArrayOfWord(iWord), jChar, 1)) < 48 Or Asc(Mid(ArrayOfWord(iWord), jChar, 1)) > 57 Then
                    ChaineValide = False
                    Return Nothing
                End If
            Next jChar

            ' An empty word (two spaces in a row) or more than three digits after the leading zeros
            ' cannot be a byte, and would make the conversion below throw.
            If ArrayOfWord(iWord) = "" Or Len(ArrayOfWord(iWord).TrimStart("0"c)) > 3 Then
                ChaineValide = False
                Return Nothing
            End If

            Dim ValeurDuMot As Integer = CType(ArrayOfWord(iWord), Integer)
            'Is the value between 0 and 255 ?
            If ValeurDuMot < 0 Or ValeurDuMot > 255 Then
                ChaineValide = False
                Return Nothing
            End If
            DecToHex &= Strings.Right("00" & Hex(ValeurDuMot), 2)

        Next iWord

    End Function

    ''' <summary>
    ''' The input is one byte written in hex, and the output is always 8 characters. For example,
    ''' "a5" is 165 = 128 + 32 + 4 + 1, giving "10100101".
    ''' </summary>
    Private Function HexToBin(ByVal ValeurHex As String) As String

        Dim ValeurBin(0 To 8) As Integer

        'Convertion from Hexadecimal to Binaire
        Dim ValeurDec As Integer = CType(Val("&h" & ValeurHex), Integer)

        ' A non-zero masked value counts as True, so the bit is set.
        If (ValeurDec And 128) Then

            ValeurBin(7) = 1
        Else

            ValeurBin(7) = 0
        End If

        If (ValeurDec And 64) Then

            ValeurBin(6) = 1
        Else

            ValeurBin(6) = 0
        End If
        If (ValeurDec And 32) Then

            ValeurBin(5) = 1
        Else

            ValeurBin(5) = 0
        End If
        If (ValeurDec And 16) Then

            ValeurBin(4) = 1
        Else

            ValeurBin(4) = 0
        End If
        If (ValeurDec And 8) Then

            ValeurBin(3) = 1
        Else

            ValeurBin(3) = 0
        End If
        If (ValeurDec And 4) Then

            ValeurBin(2) = 1
        Else

            ValeurBin(2) = 0
        End If
        If (ValeurDec And 2) Then

            ValeurBin(1) = 1
        Else

            ValeurBin(1) = 0
        End If
        If (ValeurDec And 1) Then

            ValeurBin(0) = 1
        Else

            ValeurBin(0) = 0
        End If

        ' The bits are joined from index 7 down to 0, so the most significant bit comes first.
        Return Format(ValeurBin(7), "0") & Format(ValeurBin(6), "0") & Format(ValeurBin(5), "0") & Format(ValeurBin(4), "0") & Format(ValeurBin(3), "0") & Format(ValeurBin(2), "0") & Format(ValeurBin(1), "0") & Format(ValeurBin(0), "0")

    End Function

    ''' <summary>
    ''' Codes 32 to 127, plus CR (13) and LF (10), are shown as characters. Every other byte is
    ''' shown as ".".
    ''' </summary>
    Private Function HexToAscii(ByVal ChaineHex As String) As String

        If (Val("&h" + ChaineHex) > 31 And Val("&h" + ChaineHex) < 128) Or
            (Val("&h" + ChaineHex) = 13) Or
            (Val("&h" + ChaineHex) = 10) Then Return Chr(CType(Val("&h" + ChaineHex), Integer))
        Return "."

    End Function

    Private Function ChaineHexToAscii(ByVal comByte As Byte()) As String

        ChaineHexToAscii = ""
        If comByte Is Nothing Then Return ChaineHexToAscii
        If comByte.Count > 0 Then
            For Each octet As Byte In comByte
                ChaineHexToAscii &= HexToAscii(Convert.ToString(octet, 16))
            Next
        End If

    End Function

    Private Function AsciiToHex(ByVal ChaineAscii As String) As String

        If ChaineAscii = "" Then Return ""

        AsciiToHex = ""

        For kChar As Integer = 1 To Len(ChaineAscii)

            ' Each character gives two hex digits and a space. For example, "AB" gives "41 42 ".
            AsciiToHex &= Strings.Right("00" & Hex(Asc(Mid(ChaineAscii, kChar, 1))), 2) & " "

        Next kChar

    End Function

#Region "Check data functions"

    Private Sub DisplayValue(ByVal source As TextBox)
        ' If a conversion fails, the error is skipped and lValue keeps its default of 0.
        On Error Resume Next
        Dim TextEntered As String
        Dim lValue As Long
        Select Case source.Name
            Case "txtDecimal"
                lValue = CLng(source.Text)
            Case "txtHexadecimal"
                TextEntered = UCase(Trim(source.Text))
                ' The prefix is added when missing so that CLng reads the text as hexadecimal.
                If Strings.Left(TextEntered, 2) = "&H" Then
                Else
                    TextEntered = "&H" & TextEntered
                End If
                lValue = CLng(TextEntered)
            Case "txtOctal"
                TextEntered = UCase(Trim(source.Text))
                If Strings.Left(TextEntered, 2) = "&O" Then
                Else
                    TextEntered = "&O" & TextEntered
                End If
                lValue = CLng(TextEntered)
            Case "txtBinary"
            Case Else
        End Select

        ' Normal error handling is restored, so later failures raise errors again.
        On Error GoTo 0

        If (source.Name <> "txtDecimal") Then
            source.Text = Format(lValue)
        End If
        If (source.Name <> "txtHexadecimal") Then
            source.Text = "&H" & Hex(lValue)
        End If
        If (source.Name <> "txtOctal") Then
            source.Text = "&O" & Oct(lValue)
        End If
        If (source.Name <> "txtBinary") Then
        End If
    End Sub

#End Region


    <STAThreadAttribute()>
    Private Sub AfficheData()


        ' Invoke runs DisplayData on the thread that owns the RichTextBox and waits for it to
        ' finish. The SerialPort handlers move to that thread before they start, so ChaineData,
        ' TypeMessage and DataColor, set by callers just before calling, are only ever set and
        ' read on it.
        Me.RichTextBoxCommunications.Invoke(New EventHandler(AddressOf DisplayData))

    End Sub

    Private Sub DisplayData()

        ' Selection in the Rich Text Box  is at the end of the text   

        RichTextBoxCommunications.SelectionStart = Len(RichTextBoxCommunications.Text)
        RichTextBoxCommunications.SelectionLength = 0


        ' When the box is checked, only the raw data is appended, with no label and no new line,
        ' so consecutive reads run together.
        If Not (CheckBoxAffichage.Checked) Then
            ' Set the selected text color, font, etc.

            RichTextBoxCommunications.SelectionColor = DataColor

            ' Add the text to the RichTextBox1.

            RichTextBoxCommunications.AppendText(TypeMessage)

            ' The label is written in DataColor, and the data in white followed by a new line.
            RichTextBoxCommunications.SelectionColor = Color.White
            RichTextBoxCommunications.AppendText(ChaineData & Environment.NewLine)

        Else

            RichTextBoxCommunications.SelectionColor = DataColor
            RichTextBoxCommunications.AppendText(ChaineData)

        End If

        'Right scroll if required

        RichTextBoxCommunications.ScrollToCaret()


    End Sub
    ''' <summary>
    ''' ChaineByte must not be Nothing because its Length is read for the write. HexToByte returns
    ''' Nothing for empty input. Delay and interval are counted in TimerSend ticks, and Val turns
    ''' non-numeric text into 0, which means no wait.
    ''' </summary>
    Private Sub SerialPortTransmission(ChaineByte As Byte())


        'delay time
        Dim TempsAttente As Integer = CType(Val(TextBoxDelay.Text), Integer)
        TimerSend.Enabled = True
        ' The counter and the stop flag are reset before waiting, so an earlier stop request does
        ' not cancel this transmission at once.
        TimerSendCount = 0
        StopTransmission = False

        'Waiting TimerSendCount > Delay time
        If TempsAttente > 0 Then
            TimerSend.Start()
            ButtonStop.Focus()
            ' DoEvents keeps the form responsive during the wait, so ButtonStop can set
            ' StopTransmission and end the loop.
            While TimerSendCount < TempsAttente
                System.Windows.Forms.Application.DoEvents()
                If StopTransmission Then
                    ChaineData = ""
                    TypeMessage = "Transmission stopped by user "
                    DataColor = Color.White
                    AfficheData()

                    Exit Sub
                End If
            End While
        End If


        'Repeat transmission X
        Dim NumberRepeat As Integer = CType(Val(TextBoxRepeat.Text), Integer)

        ' The loop runs from 0 to NumberRepeat inclusive, so the data is sent NumberRepeat + 1
        ' times. A repeat of 0 sends once and a repeat of 2 sends three times.
        For iRepeat As Integer = 0 To NumberRepeat

            'Activer le témoin TXD
            PictureBoxTXD.Image = My.Resources.PinOn
            TxdOn = True

            'send the datat
            Me.SerialPort.Write(ChaineByte, 0, ChaineByte.Length)

            'display of the sent data 
            If RadioButtonBinTX.Checked Then
                ChaineData = ByteToBin(ChaineByte)
            ElseIf RadioButtonOctTX.Checked Then
                ChaineData = ByteToOct(ChaineByte)
            ElseIf RadioButtonDecTX.Checked Then
                ChaineData = ByteToDec(ChaineByte)
            ElseIf RadioButtonHexTX.Checked Then
                ChaineData = ByteToHex(ChaineByte)
            ElseIf RadioButtonAsciiTX.Checked Then
                ChaineData = ChaineHexToAscii(ChaineByte)
            End If

            TypeMessage = ButtonCaption & "Data sent : "
            DataColor = Color.LimeGreen

            AfficheData()


            'waiting the Interval...
            Dim TempsIntervalle As Integer = CType(Val(TextBoxInterval.Text), Integer)

            If TempsIntervalle > 0 Then

                ' The counter is reset before each interval, so every pause lasts the full
                ' TextBoxInterval count.
                TimerSendCount = 0
                TimerSend.Start()
                ButtonStop.Focus()
                While TimerSendCount < TempsIntervalle
                    System.Windows.Forms.Application.DoEvents()
                    If StopTransmission Then
                        ChaineData = ""
                        TypeMessage = "Transmission stopped by user "
                        DataColor = Color.White
                        AfficheData()

                        Exit Sub
                    End If
                End While
            End If

        Next iRepeat
        TimerSend.Enabled = False

    End Sub

    ''' <summary>
    ''' One tick of the timer's 100 ms is the tenth of a second in which Delay and Interval count.
    ''' </summary>
    Private Sub TimerSend_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerSend.Tick

        TimerSendCount = TimerSendCount + 1

    End Sub

    ''' <summary>
    ''' Puts out the TXD and RXD lights that a send or a receipt switched on. The timer runs while
    ''' the port is open.
    ''' </summary>
    Private Sub TimerPin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerPin.Tick

        If TxdOn Then
            PictureBoxTXD.Image = My.Resources.PinOff
            TxdOn = False
        End If

        If RxdOn Then
            PictureBoxRXD.Image = My.Resources.PinOff
            RxdOn = False
        End If

    End Sub

    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived

        ' The port raises this event on its own thread. The handler runs again on the form's
        ' thread, which owns the pictures and the shared ChaineData, TypeMessage and DataColor.
        If Me.InvokeRequired Then Me.Invoke(New SerialDataReceivedEventHandler(AddressOf SerialPort_DataReceived), sender, e) : Exit Sub

        PictureBoxRXD.Image = My.Resources.PinOn
        RxdOn = True

        ' Only the checked format is read. If no radio button is checked, the received bytes stay
        ' in the buffer.
        If RadioButtonBinRX.Checked Then
            ' BytesToRead is sampled once, and only that many bytes are read. Bytes that arrive
            ' later raise another DataReceived.
            Dim Length As Integer = Me.SerialPort.BytesToRead
            ' The upper bound is Length - 1, so the array holds Length bytes. When Length is 0 the
            ' array is empty.
            Dim ChaineOctet As Byte() = New Byte(Length - 1) {}

            Me.SerialPort.Read(ChaineOctet, 0, Length)
            ChaineData = ByteToBin(ChaineOctet)
            TypeMessage = "Data received : "
            DataColor = Rouge

            AfficheData()

            Exit Sub
        ElseIf RadioButtonOctRX.Checked Then
            Dim Length As Integer = Me.SerialPort.BytesToRead
            Dim ChaineOctet As Byte() = New Byte(Length - 1) {}

            Me.SerialPort.Read(ChaineOctet, 0, Length)
            ChaineData = ByteToOct(ChaineOctet)
            TypeMessage = "Data received : "
            DataColor = Rouge

            AfficheData()

            Exit Sub

        ElseIf RadioButtonDecRX.Checked Then
            Dim Length As Integer = Me.SerialPort.BytesToRead
            Dim ChaineOctet As Byte() = New Byte(Length - 1) {}

            Me.SerialPort.Read(ChaineOctet, 0, Length)
            ChaineData = ByteToDec(ChaineOctet)
            TypeMessage = "Data received : "
            DataColor = Rouge

            AfficheData()

            Exit Sub

        ElseIf RadioButtonHexRX.Checked Then

            Dim Length As Integer = Me.SerialPort.BytesToRead
            Dim ChaineOctet As Byte() = New Byte(Length - 1) {}

            Me.SerialPort.Read(ChaineOctet, 0, Length)
            ChaineData = ByteToHex(ChaineOctet)
            TypeMessage = "Data received : "
            DataColor = Rouge

            AfficheData()

            Exit Sub

        ElseIf RadioButtonAsciiRX.Checked Then

            ' ReadExisting decodes the bytes with the port's Encoding instead of showing their
            ' values.
            ChaineData = Me.SerialPort.ReadExisting()
            TypeMessage = "Data received : "
            DataColor = Rouge

            AfficheData()

            Exit Sub

        Else
        End If

    End Sub

    ''' <summary>
    ''' Each line is compared with its stored flag, so only changes are logged. One event can log
    ''' several lines.
    ''' </summary>
    Private Sub SerialPort_PinChanged(ByVal sender As Object, ByVal e As SerialPinChangedEventArgs) Handles SerialPort.PinChanged

        ' Like DataReceived, this event comes on the port's thread and is handled on the form's.
        If Me.InvokeRequired Then Me.Invoke(New SerialPinChangedEventHandler(AddressOf SerialPort_PinChanged), sender, e) : Exit Sub

        'DSR Holding Check 
        If Me.SerialPort.DsrHolding = True And DsrOn = False Then

            PictureBoxDSR.Image = My.Resources.PinOn
            DsrOn = True

            ChaineData = "DSR ON "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        ElseIf Me.SerialPort.DsrHolding = False And DsrOn = True Then

            PictureBoxDSR.Image = My.Resources.PinOff
            DsrOn = False

            ChaineData = "DSR OFF "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        End If

        'CTS Holding Check 
        If Me.SerialPort.CtsHolding = True And CtsOn = False Then

            PictureBoxCTS.Image = My.Resources.PinOn
            CtsOn = True

            ChaineData = "CTS ON "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        ElseIf Me.SerialPort.CtsHolding = False And CtsOn = True Then

            PictureBoxCTS.Image = My.Resources.PinOff
            CtsOn = False

            ChaineData = "CTS OFF "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        End If

        ' CD Holding Check 
        If Me.SerialPort.CDHolding = True And CdOn = False Then

            PictureBoxCD.Image = My.Resources.PinOn
            CdOn = True

            ChaineData = "CD ON "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        ElseIf Me.SerialPort.CDHolding = False And CdOn = True Then

            PictureBoxCD.Image = My.Resources.PinOff
            CdOn = False

            ChaineData = "CD OFF "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        End If

        'Ring Indicator Check 
        If e.EventType = SerialPinChange.Ring And RiOn = False Then

            PictureBoxRI.Image = My.Resources.PinOn
            RiOn = True

            ChaineData = "Ring Indicator ON "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        End If

        'DTR enable Check 
        If Me.SerialPort.DtrEnable = True And DtrOn = False Then

            PictureBoxDTR.Image = My.Resources.PinOn
            DtrOn = True

            ChaineData = "DTR ON "
            TypeMessage = "Signal sent : "
            DataColor = Color.LimeGreen

            AfficheData()

        ElseIf Me.SerialPort.DtrEnable = False And DtrOn = True Then

            PictureBoxDTR.Image = My.Resources.PinOff
            DtrOn = False

            ChaineData = "DTR OFF "
            TypeMessage = "Signal sent : "
            DataColor = Color.LimeGreen

            AfficheData()

        End If

        'RTS enable Check 
        If Me.SerialPort.RtsEnable = True And RtsOn = False Then

            PictureBoxRTS.Image = My.Resources.PinOn
            RtsOn = True

            ChaineData = "RTS ON "
            TypeMessage = "Signal sent : "
            DataColor = Color.LimeGreen

            AfficheData()

        ElseIf Me.SerialPort.RtsEnable = False And RtsOn = True Then

            PictureBoxRTS.Image = My.Resources.PinOff
            RtsOn = False

            ChaineData = "RTS OFF "
            TypeMessage = "Signal sent : "
            DataColor = Color.LimeGreen

            AfficheData()

        End If

        'Break State Check 
        If Me.SerialPort.BreakState = True And BrkOn = False Then

            PictureBoxBRK.Image = My.Resources.PinOn
            BrkOn = True

            ChaineData = "BreakState true "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        ElseIf Me.SerialPort.BreakState = False And BrkOn = True Then

            PictureBoxBRK.Image = My.Resources.PinOff
            BrkOn = False

            ChaineData = "BreakState false "
            TypeMessage = "Signal received : "
            DataColor = Rouge

            AfficheData()

        End If

    End Sub

End Class
