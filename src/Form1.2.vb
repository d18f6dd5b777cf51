' Drives the DTR and RTS lines, runs 32 user-programmable buttons and restores a saved session for
' the serial-terminal form. The Set routines switch a control line on SerialPort, swap its pin
' picture and log the change through AfficheData by way of the shared fields ChaineData,
' TypeMessage and DataColor. Each user button is one row of TableauCommandes.
' ChaineTableauCommandes writes the rows as quote-separated text, and ChargeSession with
' ChargeUserButton reads them back from the last configuration block in the communications box.
' ClickProgrammableButton either loads a row into the Send area for editing or replays it: it
' opens the port if needed, applies the timing values, sets the lines and then sends.
#Region "Imports"

Imports System.IO.Ports
Imports System.Drawing.Text

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Routine Initialisation Pins"

    ''' <summary>
    ''' Only the pictures are reset here; the DTR and RTS states of SerialPort are left as they are,
    ''' so the pictures reflect the port only once a Set routine has run.
    ''' </summary>
    Private Sub InitialisePins()

        ' Initalise les images "Pin OFF" quand le logiciel est lancé.

        With Me

            .PictureBoxRXD.Image = My.Resources.PinOff
            .PictureBoxTXD.Image = My.Resources.PinOff
            .PictureBoxDSR.Image = My.Resources.PinOff
            .PictureBoxCTS.Image = My.Resources.PinOff
            .PictureBoxCD.Image = My.Resources.PinOff
            .PictureBoxRI.Image = My.Resources.PinOff
            .PictureBoxDTR.Image = My.Resources.PinOff
            .PictureBoxRTS.Image = My.Resources.PinOff
            .PictureBoxBRK.Image = My.Resources.PinOff

        End With

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Routines Signaux DTR RTS"

    ''' <summary>
    ''' AfficheData takes no arguments, so the message text, its prefix and its colour are handed
    ''' over through shared fields and must be filled before it runs. The four Set routines differ
    ''' only in the line, the state, the picture and the text.
    ''' </summary>
    Private Sub SetDTROFF()

        Me.SerialPort.DtrEnable = False
        PictureBoxDTR.Image = My.Resources.PinOff
        ChaineData = "DTR OFF "
        ' ButtonCaption is empty for a direct action and holds a caption such as "U3 " during a
        ' programmable-button click, which gives "U3 Signal sent : ".
        TypeMessage = ButtonCaption & "Signal sent : "
        DataColor = Color.LimeGreen
        AfficheData()

    End Sub

    Private Sub SetDTRON()

        Me.SerialPort.DtrEnable = True
        PictureBoxDTR.Image = My.Resources.PinOn
        ChaineData = "DTR ON "
        TypeMessage = ButtonCaption & "Signal sent : "
        DataColor = Color.LimeGreen
        AfficheData()

    End Sub

    Private Sub SetRTSOFF()

        Me.SerialPort.RtsEnable = False
        PictureBoxRTS.Image = My.Resources.PinOff
        ChaineData = "RTS OFF "
        TypeMessage = ButtonCaption & "Signal sent : "
        DataColor = Color.LimeGreen
        AfficheData()

    End Sub

    Private Sub SetRTSON()

        Me.SerialPort.RtsEnable = True
        PictureBoxRTS.Image = My.Resources.PinOn
        ChaineData = "RTS ON "
        TypeMessage = ButtonCaption & "Signal sent : "
        DataColor = Color.LimeGreen
        AfficheData()

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Routine Initialisation Boutons User"

    ''' <summary>
    ''' Each of the 32 rows holds six strings: column 0 the caption, 1 the data, 2 the signal type,
    ''' 3 the delay, 4 the repeat count and 5 the interval. Row i belongs to button U(i+1).
    ''' </summary>
    Private Sub InitialiseTableauCommandes()

        ' Programming button stack :

        For i = 0 To 31
            TableauCommandes(i, 0) = "U" & (i + 1).ToString
            TableauCommandes(i, 1) = "" ' Data a envoyer.
            TableauCommandes(i, 2) = "" ' Type de signal a envoyer : DTR, DTR/RTS, etc ...
            ' Numeric columns are stored as text, so the defaults are "0" rather than 0;
            ' ChargeSession and the Send text boxes read them as strings.
            TableauCommandes(i, 3) = "0" ' Delay time.
            TableauCommandes(i, 4) = "0" ' Number of times to repeat the data sending.
            TableauCommandes(i, 5) = "0" ' Time Interval between consecutive data sending.
        Next

        ' The button captions are reset to match column 0 so that the display agrees with the
        ' table after a reset.
        ButtonU1.Text = "U1"
        ButtonU2.Text = "U2"
        ButtonU3.Text = "U3"
        ButtonU4.Text = "U4"
        ButtonU5.Text = "U5"
        ButtonU6.Text = "U6"
        ButtonU7.Text = "U7"
        ButtonU8.Text = "U8"
        ButtonU9.Text = "U9"
        ButtonU10.Text = "U10"
        ButtonU11.Text = "U11"
        ButtonU12.Text = "U12"
        ButtonU13.Text = "U13"
        ButtonU14.Text = "U14"
        ButtonU15.Text = "U15"
        ButtonU16.Text = "U16"
        ButtonU17.Text = "U17"
        ButtonU18.Text = "U18"
        ButtonU19.Text = "U19"
        ButtonU20.Text = "U20"
        ButtonU21.Text = "U21"
        ButtonU22.Text = "U22"
        ButtonU23.Text = "U23"
        ButtonU24.Text = "U24"
        ButtonU25.Text = "U25"
        ButtonU26.Text = "U26"
        ButtonU27.Text = "U27"
        ButtonU28.Text = "U28"
        ButtonU29.Text = "U29"
        ButtonU30.Text = "U30"
        ButtonU31.Text = "U31"
        ButtonU32.Text = "U32"

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Click Programmable Buttons"

    ''' <summary>
    ''' BoutonChoisi is 1-based and must be set by the caller before this runs; row BoutonChoisi - 1
    ''' is used throughout, so a value of 0 or above 32 falls outside the table.
    ''' </summary>
    Private Sub ClickProgrammableButton()

        ' Clique sur le bouton correspondant au signal, dès que l'utilisateur clique sur un des boutons programmables.
        ' Actualise les données contenues dans la zone "Send" également.

        ButtonCaption = TableauCommandes(BoutonChoisi - 1, 0) & " "

        ' In programming mode the row is loaded into the Send controls for editing and nothing is
        ' sent or switched on the port.
        If ProgrammingCommand = True Then

            GroupBoxSend.Text = "Programming Button User #" & BoutonChoisi.ToString & " (Hex format)"
            TextBoxSend.Enabled = True
            TextBoxDelay.Enabled = True
            TextBoxRepeat.Enabled = True
            TextBoxInterval.Enabled = True
            TextBoxCaption.Enabled = True
            ComboBoxSignal.Enabled = True

            TextBoxCaption.Text = TableauCommandes(BoutonChoisi - 1, 0)
            TextBoxSend.Text = TableauCommandes(BoutonChoisi - 1, 1)
            ComboBoxSignal.Text = TableauCommandes(BoutonChoisi - 1, 2)

            TextBoxDelay.Text = TableauCommandes(BoutonChoisi - 1, 3)
            TextBoxRepeat.Text = TableauCommandes(BoutonChoisi - 1, 4)
            TextBoxInterval.Text = TableauCommandes(BoutonChoisi - 1, 5)

            ' The caret goes to the end of the loaded data, so typing continues the stored
            ' sequence instead of overwriting it.
            TextBoxSend.SelectionStart = Len(TextBoxSend.Text)
            TextBoxSend.SelectionLength = 0
            TextBoxSend.Focus()

        Else

            ' A row counts as unprogrammed only when both data and signal are empty; a row with
            ' only a signal or only data is still replayed.
            If TableauCommandes(BoutonChoisi - 1, 1) = "" And TableauCommandes(BoutonChoisi - 1, 2) = "" Then
                MsgBox("Please programm this button before to use it.", , "ClickProgrammableButton")
                Exit Sub
            End If

            ' An empty port selector means no COM port is listed, so the port cannot be opened.
            If ToolStripComboBoxPort.Text <> "" Then

                ' The open handler is called directly with Nothing arguments, as though the user
                ' had clicked Open.
                If Me.SerialPort.IsOpen = False Then ButtonOpen_Click(Nothing, Nothing)

                TextBoxSend.Text = TableauCommandes(BoutonChoisi - 1, 1)
                ' Each LostFocus handler is called right after its text is set so that the stored
                ' value is applied exactly as if the user had typed it and left the field, before
                ' ButtonSend_Click uses it.
                TextBoxDelay.Text = TableauCommandes(BoutonChoisi - 1, 3) : TextBoxDelay_LostFocus(Nothing, Nothing)
                TextBoxRepeat.Text = TableauCommandes(BoutonChoisi - 1, 4) : TextBoxRepeat_LostFocus(Nothing, Nothing)
                TextBoxInterval.Text = TableauCommandes(BoutonChoisi - 1, 5) : TextBoxInterval_LostFocus(Nothing, Nothing)

                ' The signal column must match one of these eight strings exactly; any other
                ' value, including empty, changes no line and falls through to the send. In the
                ' combined cases DTR is set before RTS, and each line writes its own log entry.
                If TableauCommandes(BoutonChoisi - 1, 2) = "DTR OFF" Then
                    SetDTROFF()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "DTR ON" Then
                    SetDTRON()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "RTS OFF" Then
                    SetRTSOFF()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "RTS ON" Then
                    SetRTSON()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "DTR OFF, RTS OFF" Then
                    SetDTROFF() : SetRTSOFF()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "DTR OFF, RTS ON" Then
                    SetDTROFF() : SetRTSON()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "DTR ON, RTS OFF" Then
                    SetDTRON() : SetRTSOFF()
                ElseIf TableauCommandes(BoutonChoisi - 1, 2) = "DTR ON, RTS ON" Then
                    SetDTRON() : SetRTSON()
                End If

                ' The send runs after the lines are set, so a device that watches DTR or RTS sees
                ' the new state before the data arrives.
                ButtonSend_Click(Nothing, Nothing)
                ' The caption belongs to this click only, so later sends are logged without it.
                ButtonCaption = ""

            Else
                MsgBox("You cannot use this function because no Port Com has been detected on this PC." & RetourLigne & _
                       "Please install a Port Com on your PC and click the New Session button.")
            End If

        End If

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Chaine tableau commandes"

    ''' <summary>
    ''' Builds the text from which ChargeSession later restores the buttons: one line per row, the
    ''' key "U" plus its number and "=", then the six columns joined by a double quote. A default
    ''' row 0 gives U1=U1"""0"0"0, the two empty columns showing as adjacent quotes.
    ''' </summary>
    Private Function ChaineTableauCommandes() As String

        ' The result builds up in the function name itself and starts empty so the loop can append
        ' to it.
        ChaineTableauCommandes = ""

        For i = 0 To 31
            ' The double quote is the column separator that ChargeUserButton splits on.
            ChaineTableauCommandes = ChaineTableauCommandes & "U" & (i + 1).ToString & "=" & TableauCommandes(i, 0) & """" & _
            TableauCommandes(i, 1) & """" & _
            TableauCommandes(i, 2) & """" & _
            TableauCommandes(i, 3) & """" & _
            TableauCommandes(i, 4) & """" & _
            TableauCommandes(i, 5) & RetourLigne
        Next

    End Function

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Charge session"

    ''' <summary>
    ''' Restores the port settings, the data formats, the Send area, the 32 user buttons and the
    ''' notes from a configuration block held in RichTextBoxCommunications. If no block is present,
    ''' nothing changes.
    ''' </summary>
    Private Sub ChargeSession()

        Dim ChaineConfig As String = "" ' Mots clés de la configuration effacés par la fonction String "Entre".

        ' Dimension DataUserButton sert à Split les données dans le button contenu dans le fichier. Structure : (Data) "(Signal Type) "(Delay) "(Repeat) "(interval)
        Dim DataUserButton As String

        ' Enlève à partir de la fin du fichier jusqu'au premier mot clé <configuration>
        ' Garde toutes ces informations concernant la configuration de l'utilisateur
        ' =============================================================================
        Dim Position = InStrRev(RichTextBoxCommunications.Text, "<configuration>", -1, CompareMethod.Binary)

        ' InStrRev returns the last occurrence, so when several sessions are stacked in the text
        ' the most recent configuration wins. Zero means no keyword was found.
        If Position > 0 Then

            ' Position is 1-based, so Len - (Position - 1) keeps the keyword itself: with a text
            ' of 100 characters and the keyword at 41, Right keeps the last 60 characters, 41 to
            ' 100.
            ChaineConfig = Strings.Right(RichTextBoxCommunications.Text, Len(RichTextBoxCommunications.Text) - (Position - 1))

            ' Port, Bauds, Databits, Parity, Stopbits 
            ' =============================================================================
            ToolStripComboBoxPort.Text = Entre(ChaineConfig, "Port=", vbLf & "BaudRate=")
            ' Each value is bounded by its own key and by a line feed followed by the next key, so
            ' the saved block must keep these keys in this order, one per line.
            ToolStripComboBoxBauds.Text = Entre(ChaineConfig, "BaudRate=", vbLf & "DataBits=")
            ToolStripComboBoxDataBits.Text = Entre(ChaineConfig, "DataBits=", vbLf & "Parity=")
            ToolStripComboBoxParite.Text = Entre(ChaineConfig, "Parity=", vbLf & "StopBits=")
            ToolStripComboBoxStopBits.Text = Entre(ChaineConfig, "StopBits=", vbLf & "Handshake=")
            ToolStripComboBoxHandshake.Text = Entre(ChaineConfig, "Handshake=", vbLf & "Data Format TX=")

            DataFormatTX = Entre(ChaineConfig, "Data Format TX=", vbLf & "Data Format RX=")
            ' Setting Checked raises CheckedChanged only when the value changes, so the handler is
            ' also called directly to apply the format when the radio button was already checked.
            ' A value other than the five names leaves the radio buttons untouched while
            ' DataFormatTX still holds that value.
            If DataFormatTX = "Bin" Then RadioButtonBinTX.Checked = True : RadioButtonBinTX_CheckedChanged(Nothing, Nothing)
            If DataFormatTX = "Oct" Then RadioButtonOctTX.Checked = True : RadioButtonOctTX_CheckedChanged(Nothing, Nothing)
            If DataFormatTX = "Dec" Then RadioButtonDecTX.Checked = True : RadioButtonDecTX_CheckedChanged(Nothing, Nothing)
            If DataFormatTX = "Hex" Then RadioButtonHexTX.Checked = True : RadioButtonHexTX_CheckedChanged(Nothing, Nothing)
            If DataFormatTX = "Ascii" Then RadioButtonAsciiTX.Checked = True : RadioButtonAsciiTX_CheckedChanged(Nothing, Nothing)

            DataFormatRX = Entre(ChaineConfig, "Data Format RX=", vbLf & "Send=")
            ' Same pattern as the TX formats, applied to the receive side.
            If DataFormatRX = "Bin" Then RadioButtonBinRX.Checked = True : RadioButtonBinRX_CheckedChanged(Nothing, Nothing)
            If DataFormatRX = "Oct" Then RadioButtonOctRX.Checked = True : RadioButtonOctRX_CheckedChanged(Nothing, Nothing)
            If DataFormatRX = "Dec" Then RadioButtonDecRX.Checked = True : RadioButtonDecRX_CheckedChanged(Nothing, Nothing)
            If DataFormatRX = "Hex" Then RadioButtonHexRX.Checked = True : RadioButtonHexRX_CheckedChanged(Nothing, Nothing)
            If DataFormatRX = "Ascii" Then RadioButtonAsciiRX.Checked = True : RadioButtonAsciiRX_CheckedChanged(Nothing, Nothing)

            ' Charge les données de la zone Send
            TextBoxSend.Text = Entre(ChaineConfig, "Send=", vbLf & "Delay=")
            ' These are loaded as text only; the LostFocus handlers that ClickProgrammableButton
            ' calls are not run here.
            TextBoxDelay.Text = Entre(ChaineConfig, "Delay=", vbLf & "Repeat=")
            TextBoxRepeat.Text = Entre(ChaineConfig, "Repeat=", vbLf & "Interval=")
            TextBoxInterval.Text = Entre(ChaineConfig, "Interval=", vbLf & "</configuration>")

            ' Charge les boutons U1 à U32
            DataUserButton = Entre(ChaineConfig, "U1=", vbLf & "U2=") : ButtonU1.Text = ChargeUserButton(DataUserButton, 0)
            ' Button n is bounded by "Un=" and the line feed before "U(n+1)=", and the table index
            ' is n - 1. The caption returned by ChargeUserButton becomes the button text.
            DataUserButton = Entre(ChaineConfig, "U2=", vbLf & "U3=") : ButtonU2.Text = ChargeUserButton(DataUserButton, 1)
            DataUserButton = Entre(ChaineConfig, "U3=", vbLf & "U4=") : ButtonU3.Text = ChargeUserButton(DataUserButton, 2)
            DataUserButton = Entre(ChaineConfig, "U4=", vbLf & "U5=") : ButtonU4.Text = ChargeUserButton(DataUserButton, 3)
            DataUserButton = Entre(ChaineConfig, "U5=", vbLf & "U6=") : ButtonU5.Text = ChargeUserButton(DataUserButton, 4)
            DataUserButton = Entre(ChaineConfig, "U6=", vbLf & "U7=") : ButtonU6.Text = ChargeUserButton(DataUserButton, 5)
            DataUserButton = Entre(ChaineConfig, "U7=", vbLf & "U8=") : ButtonU7.Text = ChargeUserButton(DataUserButton, 6)
            DataUserButton = Entre(ChaineConfig, "U8=", vbLf & "U9=") : ButtonU8.Text = ChargeUserButton(DataUserButton, 7)
            DataUserButton = Entre(ChaineConfig, "U9=", vbLf & "U10=") : ButtonU9.Text = ChargeUserButton(DataUserButton, 8)
            DataUserButton = Entre(ChaineConfig, "U10=", vbLf & "U11=") : ButtonU10.Text = ChargeUserButton(DataUserButton, 9)
            DataUserButton = Entre(ChaineConfig, "U11=", vbLf & "U12=") : ButtonU11.Text = ChargeUserButton(DataUserButton, 10)
            DataUserButton = Entre(ChaineConfig, "U12=", vbLf & "U13=") : ButtonU12.Text = ChargeUserButton(DataUserButton, 11)
            DataUserButton = Entre(ChaineConfig, "U13=", vbLf & "U14=") : ButtonU13.Text = ChargeUserButton(DataUserButton, 12)
            DataUserButton = Entre(ChaineConfig, "U14=", vbLf & "U15=") : ButtonU14.Text = ChargeUserButton(DataUserButton, 13)
            DataUserButton = Entre(ChaineConfig, "U15=", vbLf & "U16=") : ButtonU15.Text = ChargeUserButton(DataUserButton, 14)
            DataUserButton = Entre(ChaineConfig, "U16=", vbLf & "U17=") : ButtonU16.Text = ChargeUserButton(DataUserButton, 15)
            DataUserButton = Entre(ChaineConfig, "U17=", vbLf & "U18=") : ButtonU17.Text = ChargeUserButton(DataUserButton, 16)
            DataUserButton = Entre(ChaineConfig, "U18=", vbLf & "U19=") : ButtonU18.Text = ChargeUserButton(DataUserButton, 17)
            DataUserButton = Entre(ChaineConfig, "U19=", vbLf & "U20=") : ButtonU19.Text = ChargeUserButton(DataUserButton, 18)
            DataUserButton = Entre(ChaineConfig, "U20=", vbLf & "U21=") : ButtonU20.Text = ChargeUserButton(DataUserButton, 19)
            DataUserButton = Entre(ChaineConfig, "U21=", vbLf & "U22=") : ButtonU21.Text = ChargeUserButton(DataUserButton, 20)
            DataUserButton = Entre(ChaineConfig, "U22=", vbLf & "U23=") : ButtonU22.Text = ChargeUserButton(DataUserButton, 21)
            DataUserButton = Entre(ChaineConfig, "U23=", vbLf & "U24=") : ButtonU23.Text = ChargeUserButton(DataUserButton, 22)
            DataUserButton = Entre(ChaineConfig, "U24=", vbLf & "U25=") : ButtonU24.Text = ChargeUserButton(DataUserButton, 23)
            DataUserButton = Entre(ChaineConfig, "U25=", vbLf & "U26=") : ButtonU25.Text = ChargeUserButton(DataUserButton, 24)
            DataUserButton = Entre(ChaineConfig, "U26=", vbLf & "U27=") : ButtonU26.Text = ChargeUserButton(DataUserButton, 25)
            DataUserButton = Entre(ChaineConfig, "U27=", vbLf & "U28=") : ButtonU27.Text = ChargeUserButton(DataUserButton, 26)
            DataUserButton = Entre(ChaineConfig, "U28=", vbLf & "U29=") : ButtonU28.Text = ChargeUserButton(DataUserButton, 27)
            DataUserButton = Entre(ChaineConfig, "U29=", vbLf & "U30=") : ButtonU29.Text = ChargeUserButton(DataUserButton, 28)
            DataUserButton = Entre(ChaineConfig, "U30=", vbLf & "U31=") : ButtonU30.Text = ChargeUserButton(DataUserButton, 29)
            DataUserButton = Entre(ChaineConfig, "U31=", vbLf & "U32=") : ButtonU31.Text = ChargeUserButton(DataUserButton, 30)
            ' The last button has no following key, so its end is the line feed before the closing
            ' tag of the user buttons section.
            DataUserButton = Entre(ChaineConfig, "U32=", vbLf & "</user buttons>") : ButtonU32.Text = ChargeUserButton(DataUserButton, 31)

            ' Charge les notes personelles de l'utilisateur.
            TextBoxNotes.Text = Entre(ChaineConfig, "<notes>" & vbLf, vbLf & "</notes>")

        End If

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Charge bouton utilisateur"

    ''' <summary>
    ''' Fills row Index of TableauCommandes from one saved button line whose key has already been
    ''' stripped, for example U1"""0"0"0, which splits into U1, empty, empty, 0, 0, 0.
    ''' </summary>
    Private Function ChargeUserButton(ByVal DataUserButton As String, ByVal Index As Integer) As Object

        With DataUserButton

            ' The line needs at least five quotes, giving six parts, or the Words(5) read below
            ' raises an index error; parts after the sixth are ignored.
            Dim Words As String() = .Split(New Char() {""""c})

            TableauCommandes(Index, 0) = Words(0)
            TableauCommandes(Index, 1) = Words(1)
            TableauCommandes(Index, 2) = Words(2)
            TableauCommandes(Index, 3) = Words(3)
            TableauCommandes(Index, 4) = Words(4)
            TableauCommandes(Index, 5) = Words(5)

            ' The caption is returned so the caller can set the button text and the table in a
            ' single statement.
            Return Words(0) ' Assigne la valeur de Caption du bouton

        End With

    End Function

#End Region


End Class
