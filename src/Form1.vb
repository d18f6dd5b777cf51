Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing a child component throws, so the
        ' form's own window handle and controls are still released.
        Try
            ' disposing is False when the call comes from the finalizer, when other managed
            ' objects may already be finalized, so components is only touched on an explicit
            ' Dispose. components can be Nothing, hence the test before using it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonCloseOptions As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxIntervalleBackup As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxBackup As System.Windows.Forms.CheckBox
    Friend WithEvents TimerBackup As System.Windows.Forms.Timer
    Friend WithEvents TextBoxBackupFile As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ColumnCtrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHexa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAscii As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private to Form1, though every partial file of the
    ''' class can see them. String fields start as Nothing, and the Color fields start as
    ''' Color.Empty, whose alpha is 0, until code assigns a real colour.
    ''' </summary>
    Dim RetourLigne As String
    Dim Rouge As System.Drawing.Color
    Dim SerialPortExiste As Boolean
    Dim NumeroSerialPort As String
    Dim ChaineValide As Boolean
    Dim ChaineData As String
    Dim TypeMessage As String
    Dim DataColor As System.Drawing.Color
    ''' <summary>
    ''' All nine flags start False, so each signal counts as off until something sets it.
    ''' </summary>
    Dim TxdOn, RxdOn, DsrOn, CtsOn, CdOn, RiOn, DtrOn, RtsOn, BrkOn As Boolean
    ''' <summary>
    ''' Both counters start at 0. Visual Basic checks Integer arithmetic for overflow by default, so
    ''' incrementing past 2,147,483,647 throws OverflowException instead of wrapping to a negative
    ''' value.
    ''' </summary>
    Dim TimerSendCount As Integer
    Dim StopTransmission As Boolean
    Dim ProgrammingCommand As Boolean
    ''' <summary>
    ''' This two-dimensional array stays Nothing until code dimensions it with ReDim or assigns one,
    ''' and indexing it before then throws NullReferenceException. A ReDim without Preserve also
    ''' discards every entry already stored.
    ''' </summary>
    Dim TableauCommandes(,) As String
    Dim BoutonChoisi As Integer
    Dim ButtonCaption As String
    Dim DataFormatTX As String
    Dim DataFormatRX As String
    Dim FormatOriginal As String
    Dim ChaineSendHex As String
    Dim TimerBackupCount As Integer

    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Ouverture et fermeture"

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Line break of the multi-line Send box, and colour of received data and signals.
        RetourLigne = vbCrLf
        Rouge = Color.Red

        ReDim TableauCommandes(31, 5)
        InitialiseTableauCommandes()
        InitialisePins()
        ChargeDataGridViewAsciiTable()

        ToolStripComboBoxPort.Text = My.Settings.Port
        DetectePorts()

        ToolStripComboBoxBauds.Items.AddRange(New Object() {"110", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200"})
        ToolStripComboBoxDataBits.Items.AddRange(New Object() {"5", "6", "7", "8"})
        ' Parity, StopBits and Handshake hold the member names that ButtonOpen_Click parses.
        ToolStripComboBoxParite.Items.AddRange([Enum].GetNames(GetType(Parity)))
        ToolStripComboBoxStopBits.Items.AddRange(New Object() {"One", "OnePointFive", "Two"})
        ToolStripComboBoxHandshake.Items.AddRange([Enum].GetNames(GetType(Handshake)))
        ' The signal texts that ClickProgrammableButton compares.
        ComboBoxSignal.Items.AddRange(New Object() {"DTR OFF", "DTR ON", "RTS OFF", "RTS ON", "DTR OFF, RTS OFF", "DTR OFF, RTS ON", "DTR ON, RTS OFF", "DTR ON, RTS ON"})

        ' Saved settings, or the usual ones when nothing was saved.
        ToolStripComboBoxBauds.Text = If(My.Settings.Bauds = "", "9600", My.Settings.Bauds)
        ToolStripComboBoxDataBits.Text = If(My.Settings.DataBits = "", "8", My.Settings.DataBits)
        ToolStripComboBoxParite.Text = If(My.Settings.Parity = "", "None", My.Settings.Parity)
        ToolStripComboBoxStopBits.Text = If(My.Settings.StopBits = "", "One", My.Settings.StopBits)
        ToolStripComboBoxHandshake.Text = If(My.Settings.HandShake = "", "None", My.Settings.HandShake)
        CheckBoxAffichage.Checked = My.Settings.DataOnly
        ' The interval is set before the backup box, whose handler turns it into the timer's interval.
        TextBoxIntervalleBackup.Text = My.Settings.Intervalle : TextBoxIntervalleBackup_Leave(Nothing, Nothing)
        CheckBoxBackup.Checked = My.Settings.AutoBackup

        RadioButtonHexTX.Checked = True
        RadioButtonAsciiRX.Checked = True
        ButtonClear_Click(Nothing, Nothing)

        ' The options and the controls of the programming mode show only when asked for.
        GroupBoxOptions.Visible = False
        AfficheModeProgrammation()

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        If SerialPort.IsOpen Then SerialPort.Close()

        My.Settings.Port = ToolStripComboBoxPort.Text
        My.Settings.Bauds = ToolStripComboBoxBauds.Text
        My.Settings.DataBits = ToolStripComboBoxDataBits.Text
        My.Settings.Parity = ToolStripComboBoxParite.Text
        My.Settings.StopBits = ToolStripComboBoxStopBits.Text
        My.Settings.HandShake = ToolStripComboBoxHandshake.Text
        My.Settings.DataOnly = CheckBoxAffichage.Checked
        My.Settings.AutoBackup = CheckBoxBackup.Checked
        My.Settings.Intervalle = TextBoxIntervalleBackup.Text

    End Sub

    ''' <summary>
    ''' Fills the Port list with the ports detected now. The port shown stays chosen while it is
    ''' still there, otherwise the first one detected is; with none the box is left empty.
    ''' </summary>
    Private Sub DetectePorts()

        Dim PortChoisi As String = ToolStripComboBoxPort.Text

        ToolStripComboBoxPort.Items.Clear()
        For Each NomPort As String In My.Computer.Ports.SerialPortNames
            ToolStripComboBoxPort.Items.Add(NomPort)
        Next

        If ToolStripComboBoxPort.Items.Contains(PortChoisi) Then
            ToolStripComboBoxPort.Text = PortChoisi
        ElseIf ToolStripComboBoxPort.Items.Count > 0 Then
            ToolStripComboBoxPort.SelectedIndex = 0
        Else
            ToolStripComboBoxPort.Text = ""
        End If

    End Sub

#End Region


    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Barre d'outils"

    Private Sub NouveauToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NouveauToolStripButton.Click

        If SerialPort.IsOpen Then ButtonClose_Click(Nothing, Nothing)

        ' Ports installed since the start are found here.
        DetectePorts()

        RichTextBoxCommunications.Clear()
        TextBoxNotes.Text = ""
        ButtonClear_Click(Nothing, Nothing)
        InitialiseTableauCommandes()
        TextBoxBackupFile.Text = ""

    End Sub

    Private Sub OuvrirToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OuvrirToolStripButton.Click

        OpenFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.RestoreDirectory = True
        OpenFileDialog.FileName = ""

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then

            RichTextBoxCommunications.LoadFile(OpenFileDialog.FileName, RichTextBoxStreamType.RichText)

            ' The last configuration saved in the file sets the toolbar, formats, Send zone, user
            ' buttons and notes again.
            ChargeSession()

        End If

    End Sub

    Private Sub EnregistrerToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EnregistrerToolStripButton.Click

        Dim myStream As IO.Stream

        SaveFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True
        SaveFileDialog.DefaultExt = "txt"

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then

            ' The block that ChargeSession reads back: one item a line, the keys in the order it
            ' reads them. It starts on a new line, after the log.
            RichTextBoxCommunications.AppendText(RetourLigne & "<configuration>" & RetourLigne & _
                "Port=" & ToolStripComboBoxPort.Text & RetourLigne & _
                "BaudRate=" & ToolStripComboBoxBauds.Text & RetourLigne & _
                "DataBits=" & ToolStripComboBoxDataBits.Text & RetourLigne & _
                "Parity=" & ToolStripComboBoxParite.Text & RetourLigne & _
                "StopBits=" & ToolStripComboBoxStopBits.Text & RetourLigne & _
                "Handshake=" & ToolStripComboBoxHandshake.Text & RetourLigne & _
                "Data Format TX=" & DataFormatTX & RetourLigne & _
                "Data Format RX=" & DataFormatRX & RetourLigne & _
                "Send=" & TextBoxSend.Text & RetourLigne & _
                "Delay=" & TextBoxDelay.Text & RetourLigne & _
                "Repeat=" & TextBoxRepeat.Text & RetourLigne & _
                "Interval=" & TextBoxInterval.Text & RetourLigne & _
                "</configuration>" & RetourLigne & _
                "<user buttons>" & RetourLigne & ChaineTableauCommandes() & "</user buttons>" & RetourLigne & _
                "<notes>" & RetourLigne & TextBoxNotes.Text & RetourLigne & "</notes>" & RetourLigne)

            myStream = SaveFileDialog.OpenFile()

            If Not (myStream Is Nothing) Then
                RichTextBoxCommunications.SaveFile(myStream, RichTextBoxStreamType.RichText)
                myStream.Close()
                ' From now on the backup timer writes to this file.
                TextBoxBackupFile.Text = SaveFileDialog.FileName
                ToolStripStatusLabel.Text = "Session saved " + My.Computer.Clock.LocalTime.ToLongDateString + " " + My.Computer.Clock.LocalTime.ToLongTimeString
            End If

        End If

    End Sub

    Private Sub ImprimerToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImprimerToolStripButton.Click

        PrintDialog.Document = PrintDocumentSession

        If PrintDialog.ShowDialog() = DialogResult.OK Then
            PrintDocumentSession.Print()
        End If

    End Sub

    ''' <summary>
    ''' Prints the log's lines from the first one not printed yet, as many as the page holds; a
    ''' line too long for the width goes on over several.
    ''' </summary>
    Private Sub PrintDocumentSession_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocumentSession.PrintPage

        Static LigneSuivante As Integer
        Dim Lignes() As String = RichTextBoxCommunications.Lines
        Dim Police As Font = RichTextBoxCommunications.Font
        Dim Y As Single = e.MarginBounds.Top

        While LigneSuivante < Lignes.Length
            Dim Hauteur As Single = e.Graphics.MeasureString(Lignes(LigneSuivante), Police, e.MarginBounds.Width).Height
            If Y + Hauteur > e.MarginBounds.Bottom And Y > e.MarginBounds.Top Then Exit While
            e.Graphics.DrawString(Lignes(LigneSuivante), Police, Brushes.Black, New RectangleF(e.MarginBounds.Left, Y, e.MarginBounds.Width, e.PageBounds.Bottom - Y))
            Y += Hauteur
            LigneSuivante += 1
        End While

        e.HasMorePages = LigneSuivante < Lignes.Length
        If Not e.HasMorePages Then LigneSuivante = 0

    End Sub

    Private Sub ToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton.Click

        MsgBox(Me.Text, MsgBoxStyle.OkOnly, "?")

    End Sub

    ''' <summary>
    ''' Switches the programming mode of the user buttons on and off. In the mode, OK takes the
    ''' place of Send and the caption and signal boxes show; the Send zone takes no edit until a
    ''' button is chosen. Leaving the mode gives back the Send zone as it was.
    ''' </summary>
    Private Sub ToolStripButtonProgramming_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonProgramming.Click

        Static SendAvant, DelayAvant, RepeatAvant, IntervalAvant, TitreAvant As String

        If ProgrammingCommand = False Then

            SendAvant = TextBoxSend.Text
            DelayAvant = TextBoxDelay.Text
            RepeatAvant = TextBoxRepeat.Text
            IntervalAvant = TextBoxInterval.Text
            TitreAvant = GroupBoxSend.Text

            ProgrammingCommand = True
            GroupBoxSend.Text = "Programming mode : choose a programmable command button (Hex format)"
            TextBoxSend.Text = ""
            TextBoxCaption.Text = ""
            ComboBoxSignal.Text = ""

        Else

            ProgrammingCommand = False
            TextBoxSend.Text = SendAvant
            TextBoxDelay.Text = DelayAvant
            TextBoxRepeat.Text = RepeatAvant
            TextBoxInterval.Text = IntervalAvant
            GroupBoxSend.Text = TitreAvant

        End If

        BoutonChoisi = 0
        AfficheModeProgrammation()

    End Sub

    ''' <summary>
    ''' Shows the controls of the programming mode, or those of sending, as ProgrammingCommand says.
    ''' </summary>
    Private Sub AfficheModeProgrammation()

        ToolStripButtonProgramming.Checked = ProgrammingCommand
        ButtonSend.Visible = Not ProgrammingCommand
        ButtonOK.Visible = ProgrammingCommand
        TextBoxCaption.Visible = ProgrammingCommand
        LabelCaption.Visible = ProgrammingCommand
        ComboBoxSignal.Visible = ProgrammingCommand
        LabelSignal.Visible = ProgrammingCommand

        ' ClickProgrammableButton enables these again once a button is chosen.
        TextBoxSend.Enabled = Not ProgrammingCommand
        TextBoxDelay.Enabled = Not ProgrammingCommand
        TextBoxRepeat.Enabled = Not ProgrammingCommand
        TextBoxInterval.Enabled = Not ProgrammingCommand
        TextBoxCaption.Enabled = Not ProgrammingCommand
        ComboBoxSignal.Enabled = Not ProgrammingCommand

    End Sub

#End Region

End Class
