Partial Class Form1
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.NouveauToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OuvrirToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EnregistrerToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ImprimerToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonProgramming = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonOptions = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxPort = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxBauds = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxDataBits = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxParite = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxStopBits = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripComboBoxHandshake = New System.Windows.Forms.ToolStripComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBoxOptions = New System.Windows.Forms.GroupBox
        Me.TextBoxBackupFile = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBoxIntervalleBackup = New System.Windows.Forms.TextBox
        Me.CheckBoxBackup = New System.Windows.Forms.CheckBox
        Me.ButtonCloseOptions = New System.Windows.Forms.Button
        Me.CheckBoxAffichage = New System.Windows.Forms.CheckBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.RichTextBoxCommunications = New System.Windows.Forms.RichTextBox
        Me.TabControlAsciiTable = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DataGridViewAsciiTable = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBoxNotes = New System.Windows.Forms.TextBox
        Me.GroupBoxCommandes = New System.Windows.Forms.GroupBox
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.GroupBoxPins = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PictureBoxBRK = New System.Windows.Forms.PictureBox
        Me.PictureBoxRTS = New System.Windows.Forms.PictureBox
        Me.PictureBoxDTR = New System.Windows.Forms.PictureBox
        Me.PictureBoxRI = New System.Windows.Forms.PictureBox
        Me.PictureBoxCD = New System.Windows.Forms.PictureBox
        Me.PictureBoxCTS = New System.Windows.Forms.PictureBox
        Me.PictureBoxDSR = New System.Windows.Forms.PictureBox
        Me.PictureBoxTXD = New System.Windows.Forms.PictureBox
        Me.PictureBoxRXD = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.GroupBoxProgrammableCommands = New System.Windows.Forms.GroupBox
        Me.ButtonU32 = New System.Windows.Forms.Button
        Me.ButtonU31 = New System.Windows.Forms.Button
        Me.ButtonU30 = New System.Windows.Forms.Button
        Me.ButtonU29 = New System.Windows.Forms.Button
        Me.ButtonU28 = New System.Windows.Forms.Button
        Me.ButtonU27 = New System.Windows.Forms.Button
        Me.ButtonU26 = New System.Windows.Forms.Button
        Me.ButtonU25 = New System.Windows.Forms.Button
        Me.ButtonU24 = New System.Windows.Forms.Button
        Me.ButtonU23 = New System.Windows.Forms.Button
        Me.ButtonU22 = New System.Windows.Forms.Button
        Me.ButtonU21 = New System.Windows.Forms.Button
        Me.ButtonU20 = New System.Windows.Forms.Button
        Me.ButtonU19 = New System.Windows.Forms.Button
        Me.ButtonU18 = New System.Windows.Forms.Button
        Me.ButtonU17 = New System.Windows.Forms.Button
        Me.ButtonU16 = New System.Windows.Forms.Button
        Me.ButtonU15 = New System.Windows.Forms.Button
        Me.ButtonU14 = New System.Windows.Forms.Button
        Me.ButtonU13 = New System.Windows.Forms.Button
        Me.ButtonU12 = New System.Windows.Forms.Button
        Me.ButtonU11 = New System.Windows.Forms.Button
        Me.ButtonU10 = New System.Windows.Forms.Button
        Me.ButtonU9 = New System.Windows.Forms.Button
        Me.ButtonU8 = New System.Windows.Forms.Button
        Me.ButtonU7 = New System.Windows.Forms.Button
        Me.ButtonU6 = New System.Windows.Forms.Button
        Me.ButtonU5 = New System.Windows.Forms.Button
        Me.ButtonU4 = New System.Windows.Forms.Button
        Me.ButtonU3 = New System.Windows.Forms.Button
        Me.ButtonU2 = New System.Windows.Forms.Button
        Me.ButtonU1 = New System.Windows.Forms.Button
        Me.GroupBoxFrequentlyUsedCommands = New System.Windows.Forms.GroupBox
        Me.ButtonUS = New System.Windows.Forms.Button
        Me.ButtonRS = New System.Windows.Forms.Button
        Me.ButtonGS = New System.Windows.Forms.Button
        Me.ButtonFS = New System.Windows.Forms.Button
        Me.ButtonESC = New System.Windows.Forms.Button
        Me.ButtonSUB = New System.Windows.Forms.Button
        Me.ButtonEM = New System.Windows.Forms.Button
        Me.ButtonCAN = New System.Windows.Forms.Button
        Me.ButtonETB = New System.Windows.Forms.Button
        Me.ButtonSYN = New System.Windows.Forms.Button
        Me.ButtonNAK = New System.Windows.Forms.Button
        Me.ButtonDC4 = New System.Windows.Forms.Button
        Me.ButtonDC3 = New System.Windows.Forms.Button
        Me.ButtonDC2 = New System.Windows.Forms.Button
        Me.ButtonDC1 = New System.Windows.Forms.Button
        Me.ButtonDLE = New System.Windows.Forms.Button
        Me.ButtonSI = New System.Windows.Forms.Button
        Me.ButtonSO = New System.Windows.Forms.Button
        Me.ButtonCR = New System.Windows.Forms.Button
        Me.ButtonFF = New System.Windows.Forms.Button
        Me.ButtonVT = New System.Windows.Forms.Button
        Me.ButtonLF = New System.Windows.Forms.Button
        Me.ButtonHT = New System.Windows.Forms.Button
        Me.ButtonBS = New System.Windows.Forms.Button
        Me.ButtonBEL = New System.Windows.Forms.Button
        Me.ButtonACK = New System.Windows.Forms.Button
        Me.ButtonENQ = New System.Windows.Forms.Button
        Me.ButtonEOT = New System.Windows.Forms.Button
        Me.ButtonETX = New System.Windows.Forms.Button
        Me.ButtonSTX = New System.Windows.Forms.Button
        Me.ButtonSOH = New System.Windows.Forms.Button
        Me.ButtonNUL = New System.Windows.Forms.Button
        Me.GroupBoxSend = New System.Windows.Forms.GroupBox
        Me.ComboBoxSignal = New System.Windows.Forms.ComboBox
        Me.LabelSignal = New System.Windows.Forms.Label
        Me.TextBoxCaption = New System.Windows.Forms.TextBox
        Me.ButtonClear = New System.Windows.Forms.Button
        Me.ButtonStop = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxInterval = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxRepeat = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxDelay = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxSend = New System.Windows.Forms.TextBox
        Me.ButtonSend = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.GroupBoxDataFormatRX = New System.Windows.Forms.GroupBox
        Me.RadioButtonAsciiRX = New System.Windows.Forms.RadioButton
        Me.RadioButtonHexRX = New System.Windows.Forms.RadioButton
        Me.RadioButtonDecRX = New System.Windows.Forms.RadioButton
        Me.RadioButtonOctRX = New System.Windows.Forms.RadioButton
        Me.RadioButtonBinRX = New System.Windows.Forms.RadioButton
        Me.GroupBoxDataFormatTX = New System.Windows.Forms.GroupBox
        Me.RadioButtonAsciiTX = New System.Windows.Forms.RadioButton
        Me.RadioButtonHexTX = New System.Windows.Forms.RadioButton
        Me.RadioButtonDecTX = New System.Windows.Forms.RadioButton
        Me.RadioButtonOctTX = New System.Windows.Forms.RadioButton
        Me.RadioButtonBinTX = New System.Windows.Forms.RadioButton
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerPin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSend = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintDocumentSession = New System.Drawing.Printing.PrintDocument
        Me.TimerBackup = New System.Windows.Forms.Timer(Me.components)
        Me.ColumnCtrl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnBin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnOct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnDec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnHexa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnAscii = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxOptions.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControlAsciiTable.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridViewAsciiTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxCommandes.SuspendLayout()
        Me.GroupBoxPins.SuspendLayout()
        CType(Me.PictureBoxBRK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDSR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTXD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRXD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxProgrammableCommands.SuspendLayout()
        Me.GroupBoxFrequentlyUsedCommands.SuspendLayout()
        Me.GroupBoxSend.SuspendLayout()
        Me.GroupBoxDataFormatRX.SuspendLayout()
        Me.GroupBoxDataFormatTX.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NouveauToolStripButton, Me.OuvrirToolStripButton, Me.EnregistrerToolStripButton, Me.ImprimerToolStripButton, Me.toolStripSeparator6, Me.ToolStripButtonProgramming, Me.toolStripSeparator7, Me.ToolStripButtonOptions, Me.ToolStripButton, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripComboBoxPort, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.ToolStripComboBoxBauds, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.ToolStripComboBoxDataBits, Me.ToolStripSeparator4, Me.ToolStripLabel4, Me.ToolStripComboBoxParite, Me.ToolStripSeparator5, Me.ToolStripLabel5, Me.ToolStripComboBoxStopBits, Me.ToolStripSeparator8, Me.ToolStripLabel6, Me.ToolStripComboBoxHandshake})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1103, 31)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NouveauToolStripButton
        '
        Me.NouveauToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NouveauToolStripButton.Image = CType(resources.GetObject("NouveauToolStripButton.Image"), System.Drawing.Image)
        Me.NouveauToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NouveauToolStripButton.Name = "NouveauToolStripButton"
        Me.NouveauToolStripButton.Size = New System.Drawing.Size(23, 28)
        Me.NouveauToolStripButton.Text = "&New Session"
        '
        'OuvrirToolStripButton
        '
        Me.OuvrirToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OuvrirToolStripButton.Image = CType(resources.GetObject("OuvrirToolStripButton.Image"), System.Drawing.Image)
        Me.OuvrirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OuvrirToolStripButton.Name = "OuvrirToolStripButton"
        Me.OuvrirToolStripButton.Size = New System.Drawing.Size(23, 28)
        Me.OuvrirToolStripButton.Text = "&Open Session"
        '
        'EnregistrerToolStripButton
        '
        Me.EnregistrerToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EnregistrerToolStripButton.Image = CType(resources.GetObject("EnregistrerToolStripButton.Image"), System.Drawing.Image)
        Me.EnregistrerToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EnregistrerToolStripButton.Name = "EnregistrerToolStripButton"
        Me.EnregistrerToolStripButton.Size = New System.Drawing.Size(23, 28)
        Me.EnregistrerToolStripButton.Text = "&Save Session"
        '
        'ImprimerToolStripButton
        '
        Me.ImprimerToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImprimerToolStripButton.Image = CType(resources.GetObject("ImprimerToolStripButton.Image"), System.Drawing.Image)
        Me.ImprimerToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimerToolStripButton.Name = "ImprimerToolStripButton"
        Me.ImprimerToolStripButton.Size = New System.Drawing.Size(23, 28)
        Me.ImprimerToolStripButton.Text = "&Print Session"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButtonProgramming
        '
        Me.ToolStripButtonProgramming.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonProgramming.Image = CType(resources.GetObject("ToolStripButtonProgramming.Image"), System.Drawing.Image)
        Me.ToolStripButtonProgramming.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonProgramming.Name = "ToolStripButtonProgramming"
        Me.ToolStripButtonProgramming.Size = New System.Drawing.Size(23, 28)
        Me.ToolStripButtonProgramming.Text = "Programming Command Button"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButtonOptions
        '
        Me.ToolStripButtonOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonOptions.Image = CType(resources.GetObject("ToolStripButtonOptions.Image"), System.Drawing.Image)
        Me.ToolStripButtonOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOptions.Name = "ToolStripButtonOptions"
        Me.ToolStripButtonOptions.Size = New System.Drawing.Size(23, 28)
        Me.ToolStripButtonOptions.Text = "ToolStripButton1"
        '
        'ToolStripButton
        '
        Me.ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton.Image = CType(resources.GetObject("ToolStripButton.Image"), System.Drawing.Image)
        Me.ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton.Name = "ToolStripButton"
        Me.ToolStripButton.Size = New System.Drawing.Size(23, 28)
        Me.ToolStripButton.Text = "&?"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 28)
        Me.ToolStripLabel1.Text = "Port"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripComboBoxPort
        '
        Me.ToolStripComboBoxPort.IntegralHeight = False
        Me.ToolStripComboBoxPort.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.ToolStripComboBoxPort.Name = "ToolStripComboBoxPort"
        Me.ToolStripComboBoxPort.Size = New System.Drawing.Size(75, 27)
        Me.ToolStripComboBoxPort.Sorted = True
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(46, 28)
        Me.ToolStripLabel2.Text = "Bauds"
        Me.ToolStripLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripComboBoxBauds
        '
        Me.ToolStripComboBoxBauds.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.ToolStripComboBoxBauds.Name = "ToolStripComboBoxBauds"
        Me.ToolStripComboBoxBauds.Size = New System.Drawing.Size(75, 27)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(64, 28)
        Me.ToolStripLabel3.Text = "Data Bits"
        Me.ToolStripLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripComboBoxDataBits
        '
        Me.ToolStripComboBoxDataBits.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.ToolStripComboBoxDataBits.Name = "ToolStripComboBoxDataBits"
        Me.ToolStripComboBoxDataBits.Size = New System.Drawing.Size(75, 27)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(44, 28)
        Me.ToolStripLabel4.Text = "Parity"
        Me.ToolStripLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripComboBoxParite
        '
        Me.ToolStripComboBoxParite.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.ToolStripComboBoxParite.Name = "ToolStripComboBoxParite"
        Me.ToolStripComboBoxParite.Size = New System.Drawing.Size(75, 27)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(63, 28)
        Me.ToolStripLabel5.Text = "Stop Bits"
        Me.ToolStripLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripComboBoxStopBits
        '
        Me.ToolStripComboBoxStopBits.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.ToolStripComboBoxStopBits.Name = "ToolStripComboBoxStopBits"
        Me.ToolStripComboBoxStopBits.Size = New System.Drawing.Size(75, 27)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripLabel6.Text = "Handshake"
        '
        'ToolStripComboBoxHandshake
        '
        Me.ToolStripComboBoxHandshake.Name = "ToolStripComboBoxHandshake"
        Me.ToolStripComboBoxHandshake.Size = New System.Drawing.Size(135, 31)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.GroupBoxOptions)
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Controls.Add(Me.RichTextBoxCommunications)
        Me.Panel1.Controls.Add(Me.TabControlAsciiTable)
        Me.Panel1.Controls.Add(Me.GroupBoxCommandes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1103, 648)
        Me.Panel1.TabIndex = 3
        '
        'GroupBoxOptions
        '
        Me.GroupBoxOptions.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBoxOptions.Controls.Add(Me.TextBoxBackupFile)
        Me.GroupBoxOptions.Controls.Add(Me.Label16)
        Me.GroupBoxOptions.Controls.Add(Me.Label15)
        Me.GroupBoxOptions.Controls.Add(Me.TextBoxIntervalleBackup)
        Me.GroupBoxOptions.Controls.Add(Me.CheckBoxBackup)
        Me.GroupBoxOptions.Controls.Add(Me.ButtonCloseOptions)
        Me.GroupBoxOptions.Controls.Add(Me.CheckBoxAffichage)
        Me.GroupBoxOptions.Location = New System.Drawing.Point(8, 288)
        Me.GroupBoxOptions.Name = "GroupBoxOptions"
        Me.GroupBoxOptions.Size = New System.Drawing.Size(768, 160)
        Me.GroupBoxOptions.TabIndex = 7
        Me.GroupBoxOptions.TabStop = False
        Me.GroupBoxOptions.Text = "Options"
        '
        'TextBoxBackupFile
        '
        Me.TextBoxBackupFile.Enabled = False
        Me.TextBoxBackupFile.Location = New System.Drawing.Point(384, 72)
        Me.TextBoxBackupFile.Name = "TextBoxBackupFile"
        Me.TextBoxBackupFile.Size = New System.Drawing.Size(360, 20)
        Me.TextBoxBackupFile.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(352, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 15)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "File"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(272, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "minutes"
        '
        'TextBoxIntervalleBackup
        '
        Me.TextBoxIntervalleBackup.Location = New System.Drawing.Point(224, 71)
        Me.TextBoxIntervalleBackup.Name = "TextBoxIntervalleBackup"
        Me.TextBoxIntervalleBackup.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxIntervalleBackup.TabIndex = 3
        Me.TextBoxIntervalleBackup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxBackup
        '
        Me.CheckBoxBackup.AutoSize = True
        Me.CheckBoxBackup.Location = New System.Drawing.Point(24, 72)
        Me.CheckBoxBackup.Name = "CheckBoxBackup"
        Me.CheckBoxBackup.Size = New System.Drawing.Size(197, 19)
        Me.CheckBoxBackup.TabIndex = 2
        Me.CheckBoxBackup.Text = "Enable Automatic Backup every"
        Me.CheckBoxBackup.UseVisualStyleBackColor = True
        '
        'ButtonCloseOptions
        '
        Me.ButtonCloseOptions.Location = New System.Drawing.Point(672, 112)
        Me.ButtonCloseOptions.Name = "ButtonCloseOptions"
        Me.ButtonCloseOptions.Size = New System.Drawing.Size(75, 32)
        Me.ButtonCloseOptions.TabIndex = 1
        Me.ButtonCloseOptions.Text = "Close"
        Me.ButtonCloseOptions.UseVisualStyleBackColor = True
        '
        'CheckBoxAffichage
        '
        Me.CheckBoxAffichage.AutoSize = True
        Me.CheckBoxAffichage.Location = New System.Drawing.Point(24, 32)
        Me.CheckBoxAffichage.Name = "CheckBoxAffichage"
        Me.CheckBoxAffichage.Size = New System.Drawing.Size(120, 19)
        Me.CheckBoxAffichage.TabIndex = 0
        Me.CheckBoxAffichage.Text = "Display Data only"
        Me.CheckBoxAffichage.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 624)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1103, 24)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(133, 19)
        Me.ToolStripStatusLabel.Text = "ToolStripStatusLabel"
        '
        'RichTextBoxCommunications
        '
        Me.RichTextBoxCommunications.BackColor = System.Drawing.Color.MidnightBlue
        Me.RichTextBoxCommunications.ForeColor = System.Drawing.Color.White
        Me.RichTextBoxCommunications.Location = New System.Drawing.Point(8, 296)
        Me.RichTextBoxCommunications.Name = "RichTextBoxCommunications"
        Me.RichTextBoxCommunications.Size = New System.Drawing.Size(768, 320)
        Me.RichTextBoxCommunications.TabIndex = 5
        Me.RichTextBoxCommunications.Text = ""
        '
        'TabControlAsciiTable
        '
        Me.TabControlAsciiTable.Controls.Add(Me.TabPage1)
        Me.TabControlAsciiTable.Controls.Add(Me.TabPage2)
        Me.TabControlAsciiTable.Location = New System.Drawing.Point(784, 8)
        Me.TabControlAsciiTable.Name = "TabControlAsciiTable"
        Me.TabControlAsciiTable.SelectedIndex = 0
        Me.TabControlAsciiTable.Size = New System.Drawing.Size(312, 608)
        Me.TabControlAsciiTable.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridViewAsciiTable)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(304, 582)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ascii Table"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridViewAsciiTable
        '
        Me.DataGridViewAsciiTable.AllowUserToAddRows = False
        Me.DataGridViewAsciiTable.AllowUserToDeleteRows = False
        Me.DataGridViewAsciiTable.AllowUserToOrderColumns = True
        Me.DataGridViewAsciiTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAsciiTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCtrl, Me.ColumnBin, Me.ColumnOct, Me.ColumnDec, Me.ColumnHexa, Me.ColumnAscii})
        Me.DataGridViewAsciiTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewAsciiTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewAsciiTable.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewAsciiTable.Name = "DataGridViewAsciiTable"
        Me.DataGridViewAsciiTable.ReadOnly = True
        Me.DataGridViewAsciiTable.RowHeadersVisible = False
        Me.DataGridViewAsciiTable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewAsciiTable.Size = New System.Drawing.Size(298, 576)
        Me.DataGridViewAsciiTable.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightBlue
        Me.TabPage2.Controls.Add(Me.TextBoxNotes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(296, 582)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Notes"
        '
        'TextBoxNotes
        '
        Me.TextBoxNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxNotes.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxNotes.Multiline = True
        Me.TextBoxNotes.Name = "TextBoxNotes"
        Me.TextBoxNotes.Size = New System.Drawing.Size(290, 576)
        Me.TextBoxNotes.TabIndex = 0
        '
        'GroupBoxCommandes
        '
        Me.GroupBoxCommandes.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBoxCommandes.Controls.Add(Me.ButtonClose)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxPins)
        Me.GroupBoxCommandes.Controls.Add(Me.ButtonOpen)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxProgrammableCommands)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxFrequentlyUsedCommands)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxSend)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxDataFormatRX)
        Me.GroupBoxCommandes.Controls.Add(Me.GroupBoxDataFormatTX)
        Me.GroupBoxCommandes.Location = New System.Drawing.Point(8, 8)
        Me.GroupBoxCommandes.Name = "GroupBoxCommandes"
        Me.GroupBoxCommandes.Size = New System.Drawing.Size(768, 280)
        Me.GroupBoxCommandes.TabIndex = 0
        Me.GroupBoxCommandes.TabStop = False
        Me.GroupBoxCommandes.Text = "Communication Commands"
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(424, 16)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(72, 40)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GroupBoxPins
        '
        Me.GroupBoxPins.BackColor = System.Drawing.Color.Silver
        Me.GroupBoxPins.Controls.Add(Me.Label10)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxBRK)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxRTS)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxDTR)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxRI)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxCD)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxCTS)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxDSR)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxTXD)
        Me.GroupBoxPins.Controls.Add(Me.PictureBoxRXD)
        Me.GroupBoxPins.Controls.Add(Me.Label6)
        Me.GroupBoxPins.Controls.Add(Me.Label14)
        Me.GroupBoxPins.Controls.Add(Me.Label7)
        Me.GroupBoxPins.Controls.Add(Me.Label13)
        Me.GroupBoxPins.Controls.Add(Me.Label8)
        Me.GroupBoxPins.Controls.Add(Me.Label12)
        Me.GroupBoxPins.Controls.Add(Me.Label9)
        Me.GroupBoxPins.Controls.Add(Me.Label11)
        Me.GroupBoxPins.Location = New System.Drawing.Point(352, 16)
        Me.GroupBoxPins.Name = "GroupBoxPins"
        Me.GroupBoxPins.Size = New System.Drawing.Size(64, 168)
        Me.GroupBoxPins.TabIndex = 16
        Me.GroupBoxPins.TabStop = False
        Me.GroupBoxPins.Text = "Pins"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 15)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "<CD"
        '
        'PictureBoxBRK
        '
        Me.PictureBoxBRK.Image = CType(resources.GetObject("PictureBoxBRK.Image"), System.Drawing.Image)
        Me.PictureBoxBRK.Location = New System.Drawing.Point(8, 146)
        Me.PictureBoxBRK.Name = "PictureBoxBRK"
        Me.PictureBoxBRK.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxBRK.TabIndex = 24
        Me.PictureBoxBRK.TabStop = False
        '
        'PictureBoxRTS
        '
        Me.PictureBoxRTS.Image = CType(resources.GetObject("PictureBoxRTS.Image"), System.Drawing.Image)
        Me.PictureBoxRTS.Location = New System.Drawing.Point(8, 130)
        Me.PictureBoxRTS.Name = "PictureBoxRTS"
        Me.PictureBoxRTS.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxRTS.TabIndex = 23
        Me.PictureBoxRTS.TabStop = False
        '
        'PictureBoxDTR
        '
        Me.PictureBoxDTR.Image = CType(resources.GetObject("PictureBoxDTR.Image"), System.Drawing.Image)
        Me.PictureBoxDTR.Location = New System.Drawing.Point(8, 114)
        Me.PictureBoxDTR.Name = "PictureBoxDTR"
        Me.PictureBoxDTR.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDTR.TabIndex = 22
        Me.PictureBoxDTR.TabStop = False
        '
        'PictureBoxRI
        '
        Me.PictureBoxRI.Image = CType(resources.GetObject("PictureBoxRI.Image"), System.Drawing.Image)
        Me.PictureBoxRI.Location = New System.Drawing.Point(8, 98)
        Me.PictureBoxRI.Name = "PictureBoxRI"
        Me.PictureBoxRI.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxRI.TabIndex = 21
        Me.PictureBoxRI.TabStop = False
        '
        'PictureBoxCD
        '
        Me.PictureBoxCD.Image = CType(resources.GetObject("PictureBoxCD.Image"), System.Drawing.Image)
        Me.PictureBoxCD.Location = New System.Drawing.Point(8, 82)
        Me.PictureBoxCD.Name = "PictureBoxCD"
        Me.PictureBoxCD.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxCD.TabIndex = 20
        Me.PictureBoxCD.TabStop = False
        '
        'PictureBoxCTS
        '
        Me.PictureBoxCTS.Image = CType(resources.GetObject("PictureBoxCTS.Image"), System.Drawing.Image)
        Me.PictureBoxCTS.Location = New System.Drawing.Point(8, 66)
        Me.PictureBoxCTS.Name = "PictureBoxCTS"
        Me.PictureBoxCTS.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxCTS.TabIndex = 19
        Me.PictureBoxCTS.TabStop = False
        '
        'PictureBoxDSR
        '
        Me.PictureBoxDSR.Image = CType(resources.GetObject("PictureBoxDSR.Image"), System.Drawing.Image)
        Me.PictureBoxDSR.Location = New System.Drawing.Point(8, 50)
        Me.PictureBoxDSR.Name = "PictureBoxDSR"
        Me.PictureBoxDSR.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxDSR.TabIndex = 18
        Me.PictureBoxDSR.TabStop = False
        '
        'PictureBoxTXD
        '
        Me.PictureBoxTXD.Image = CType(resources.GetObject("PictureBoxTXD.Image"), System.Drawing.Image)
        Me.PictureBoxTXD.Location = New System.Drawing.Point(8, 34)
        Me.PictureBoxTXD.Name = "PictureBoxTXD"
        Me.PictureBoxTXD.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxTXD.TabIndex = 17
        Me.PictureBoxTXD.TabStop = False
        '
        'PictureBoxRXD
        '
        Me.PictureBoxRXD.Image = CType(resources.GetObject("PictureBoxRXD.Image"), System.Drawing.Image)
        Me.PictureBoxRXD.Location = New System.Drawing.Point(8, 18)
        Me.PictureBoxRXD.Name = "PictureBoxRXD"
        Me.PictureBoxRXD.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxRXD.TabIndex = 16
        Me.PictureBoxRXD.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "<RXD"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 15)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "<BRK"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = ">TXD"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = ">RTS"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "<DSR"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 15)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = ">DTR"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "<CTS"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "<RI"
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(272, 16)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(72, 40)
        Me.ButtonOpen.TabIndex = 4
        Me.ButtonOpen.Text = "Open"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'GroupBoxProgrammableCommands
        '
        Me.GroupBoxProgrammableCommands.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU32)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU31)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU30)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU29)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU28)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU27)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU26)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU25)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU24)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU23)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU22)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU21)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU20)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU19)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU18)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU17)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU16)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU15)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU14)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU13)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU12)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU11)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU10)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU9)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU8)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU7)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU6)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU5)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU4)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU3)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU2)
        Me.GroupBoxProgrammableCommands.Controls.Add(Me.ButtonU1)
        Me.GroupBoxProgrammableCommands.Location = New System.Drawing.Point(424, 64)
        Me.GroupBoxProgrammableCommands.Name = "GroupBoxProgrammableCommands"
        Me.GroupBoxProgrammableCommands.Size = New System.Drawing.Size(336, 120)
        Me.GroupBoxProgrammableCommands.TabIndex = 6
        Me.GroupBoxProgrammableCommands.TabStop = False
        Me.GroupBoxProgrammableCommands.Text = "Programmable commands (Hex format)"
        '
        'ButtonU32
        '
        Me.ButtonU32.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU32.Location = New System.Drawing.Point(288, 88)
        Me.ButtonU32.Name = "ButtonU32"
        Me.ButtonU32.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU32.TabIndex = 31
        Me.ButtonU32.Text = "U32"
        Me.ButtonU32.UseVisualStyleBackColor = True
        '
        'ButtonU31
        '
        Me.ButtonU31.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU31.Location = New System.Drawing.Point(248, 88)
        Me.ButtonU31.Name = "ButtonU31"
        Me.ButtonU31.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU31.TabIndex = 30
        Me.ButtonU31.Text = "U31"
        Me.ButtonU31.UseVisualStyleBackColor = True
        '
        'ButtonU30
        '
        Me.ButtonU30.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU30.Location = New System.Drawing.Point(208, 88)
        Me.ButtonU30.Name = "ButtonU30"
        Me.ButtonU30.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU30.TabIndex = 29
        Me.ButtonU30.Text = "U30"
        Me.ButtonU30.UseVisualStyleBackColor = True
        '
        'ButtonU29
        '
        Me.ButtonU29.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU29.Location = New System.Drawing.Point(168, 88)
        Me.ButtonU29.Name = "ButtonU29"
        Me.ButtonU29.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU29.TabIndex = 28
        Me.ButtonU29.Text = "U29"
        Me.ButtonU29.UseVisualStyleBackColor = True
        '
        'ButtonU28
        '
        Me.ButtonU28.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU28.Location = New System.Drawing.Point(128, 88)
        Me.ButtonU28.Name = "ButtonU28"
        Me.ButtonU28.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU28.TabIndex = 27
        Me.ButtonU28.Text = "U28"
        Me.ButtonU28.UseVisualStyleBackColor = True
        '
        'ButtonU27
        '
        Me.ButtonU27.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU27.Location = New System.Drawing.Point(88, 88)
        Me.ButtonU27.Name = "ButtonU27"
        Me.ButtonU27.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU27.TabIndex = 26
        Me.ButtonU27.Text = "U27"
        Me.ButtonU27.UseVisualStyleBackColor = True
        '
        'ButtonU26
        '
        Me.ButtonU26.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU26.Location = New System.Drawing.Point(48, 88)
        Me.ButtonU26.Name = "ButtonU26"
        Me.ButtonU26.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU26.TabIndex = 25
        Me.ButtonU26.Text = "U26"
        Me.ButtonU26.UseVisualStyleBackColor = True
        '
        'ButtonU25
        '
        Me.ButtonU25.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU25.Location = New System.Drawing.Point(8, 88)
        Me.ButtonU25.Name = "ButtonU25"
        Me.ButtonU25.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU25.TabIndex = 24
        Me.ButtonU25.Text = "U25"
        Me.ButtonU25.UseVisualStyleBackColor = True
        '
        'ButtonU24
        '
        Me.ButtonU24.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU24.Location = New System.Drawing.Point(288, 64)
        Me.ButtonU24.Name = "ButtonU24"
        Me.ButtonU24.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU24.TabIndex = 23
        Me.ButtonU24.Text = "U24"
        Me.ButtonU24.UseVisualStyleBackColor = True
        '
        'ButtonU23
        '
        Me.ButtonU23.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU23.Location = New System.Drawing.Point(248, 64)
        Me.ButtonU23.Name = "ButtonU23"
        Me.ButtonU23.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU23.TabIndex = 22
        Me.ButtonU23.Text = "U23"
        Me.ButtonU23.UseVisualStyleBackColor = True
        '
        'ButtonU22
        '
        Me.ButtonU22.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU22.Location = New System.Drawing.Point(208, 64)
        Me.ButtonU22.Name = "ButtonU22"
        Me.ButtonU22.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU22.TabIndex = 21
        Me.ButtonU22.Text = "U22"
        Me.ButtonU22.UseVisualStyleBackColor = True
        '
        'ButtonU21
        '
        Me.ButtonU21.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU21.Location = New System.Drawing.Point(168, 64)
        Me.ButtonU21.Name = "ButtonU21"
        Me.ButtonU21.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU21.TabIndex = 20
        Me.ButtonU21.Text = "U21"
        Me.ButtonU21.UseVisualStyleBackColor = True
        '
        'ButtonU20
        '
        Me.ButtonU20.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU20.Location = New System.Drawing.Point(128, 64)
        Me.ButtonU20.Name = "ButtonU20"
        Me.ButtonU20.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU20.TabIndex = 19
        Me.ButtonU20.Text = "U20"
        Me.ButtonU20.UseVisualStyleBackColor = True
        '
        'ButtonU19
        '
        Me.ButtonU19.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU19.Location = New System.Drawing.Point(88, 64)
        Me.ButtonU19.Name = "ButtonU19"
        Me.ButtonU19.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU19.TabIndex = 18
        Me.ButtonU19.Text = "U19"
        Me.ButtonU19.UseVisualStyleBackColor = True
        '
        'ButtonU18
        '
        Me.ButtonU18.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU18.Location = New System.Drawing.Point(48, 64)
        Me.ButtonU18.Name = "ButtonU18"
        Me.ButtonU18.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU18.TabIndex = 17
        Me.ButtonU18.Text = "U18"
        Me.ButtonU18.UseVisualStyleBackColor = True
        '
        'ButtonU17
        '
        Me.ButtonU17.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU17.Location = New System.Drawing.Point(8, 64)
        Me.ButtonU17.Name = "ButtonU17"
        Me.ButtonU17.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU17.TabIndex = 16
        Me.ButtonU17.Text = "U17"
        Me.ButtonU17.UseVisualStyleBackColor = True
        '
        'ButtonU16
        '
        Me.ButtonU16.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU16.Location = New System.Drawing.Point(288, 40)
        Me.ButtonU16.Name = "ButtonU16"
        Me.ButtonU16.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU16.TabIndex = 15
        Me.ButtonU16.Text = "U16"
        Me.ButtonU16.UseVisualStyleBackColor = True
        '
        'ButtonU15
        '
        Me.ButtonU15.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU15.Location = New System.Drawing.Point(248, 40)
        Me.ButtonU15.Name = "ButtonU15"
        Me.ButtonU15.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU15.TabIndex = 14
        Me.ButtonU15.Text = "U15"
        Me.ButtonU15.UseVisualStyleBackColor = True
        '
        'ButtonU14
        '
        Me.ButtonU14.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU14.Location = New System.Drawing.Point(208, 40)
        Me.ButtonU14.Name = "ButtonU14"
        Me.ButtonU14.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU14.TabIndex = 13
        Me.ButtonU14.Text = "U14"
        Me.ButtonU14.UseVisualStyleBackColor = True
        '
        'ButtonU13
        '
        Me.ButtonU13.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU13.Location = New System.Drawing.Point(168, 40)
        Me.ButtonU13.Name = "ButtonU13"
        Me.ButtonU13.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU13.TabIndex = 12
        Me.ButtonU13.Text = "U13"
        Me.ButtonU13.UseVisualStyleBackColor = True
        '
        'ButtonU12
        '
        Me.ButtonU12.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU12.Location = New System.Drawing.Point(128, 40)
        Me.ButtonU12.Name = "ButtonU12"
        Me.ButtonU12.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU12.TabIndex = 11
        Me.ButtonU12.Text = "U12"
        Me.ButtonU12.UseVisualStyleBackColor = True
        '
        'ButtonU11
        '
        Me.ButtonU11.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU11.Location = New System.Drawing.Point(88, 40)
        Me.ButtonU11.Name = "ButtonU11"
        Me.ButtonU11.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU11.TabIndex = 10
        Me.ButtonU11.Text = "U11"
        Me.ButtonU11.UseVisualStyleBackColor = True
        '
        'ButtonU10
        '
        Me.ButtonU10.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU10.Location = New System.Drawing.Point(48, 40)
        Me.ButtonU10.Name = "ButtonU10"
        Me.ButtonU10.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU10.TabIndex = 9
        Me.ButtonU10.Text = "U10"
        Me.ButtonU10.UseVisualStyleBackColor = True
        '
        'ButtonU9
        '
        Me.ButtonU9.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU9.Location = New System.Drawing.Point(8, 40)
        Me.ButtonU9.Name = "ButtonU9"
        Me.ButtonU9.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU9.TabIndex = 8
        Me.ButtonU9.Text = "U9"
        Me.ButtonU9.UseVisualStyleBackColor = True
        '
        'ButtonU8
        '
        Me.ButtonU8.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU8.Location = New System.Drawing.Point(288, 16)
        Me.ButtonU8.Name = "ButtonU8"
        Me.ButtonU8.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU8.TabIndex = 7
        Me.ButtonU8.Text = "U8"
        Me.ButtonU8.UseVisualStyleBackColor = True
        '
        'ButtonU7
        '
        Me.ButtonU7.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU7.Location = New System.Drawing.Point(248, 16)
        Me.ButtonU7.Name = "ButtonU7"
        Me.ButtonU7.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU7.TabIndex = 6
        Me.ButtonU7.Text = "U7"
        Me.ButtonU7.UseVisualStyleBackColor = True
        '
        'ButtonU6
        '
        Me.ButtonU6.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU6.Location = New System.Drawing.Point(208, 16)
        Me.ButtonU6.Name = "ButtonU6"
        Me.ButtonU6.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU6.TabIndex = 5
        Me.ButtonU6.Text = "U6"
        Me.ButtonU6.UseVisualStyleBackColor = True
        '
        'ButtonU5
        '
        Me.ButtonU5.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU5.Location = New System.Drawing.Point(168, 16)
        Me.ButtonU5.Name = "ButtonU5"
        Me.ButtonU5.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU5.TabIndex = 4
        Me.ButtonU5.Text = "U5"
        Me.ButtonU5.UseVisualStyleBackColor = True
        '
        'ButtonU4
        '
        Me.ButtonU4.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU4.Location = New System.Drawing.Point(128, 16)
        Me.ButtonU4.Name = "ButtonU4"
        Me.ButtonU4.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU4.TabIndex = 3
        Me.ButtonU4.Text = "U4"
        Me.ButtonU4.UseVisualStyleBackColor = True
        '
        'ButtonU3
        '
        Me.ButtonU3.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU3.Location = New System.Drawing.Point(88, 16)
        Me.ButtonU3.Name = "ButtonU3"
        Me.ButtonU3.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU3.TabIndex = 2
        Me.ButtonU3.Text = "U3"
        Me.ButtonU3.UseVisualStyleBackColor = True
        '
        'ButtonU2
        '
        Me.ButtonU2.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU2.Location = New System.Drawing.Point(48, 16)
        Me.ButtonU2.Name = "ButtonU2"
        Me.ButtonU2.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU2.TabIndex = 1
        Me.ButtonU2.Text = "U2"
        Me.ButtonU2.UseVisualStyleBackColor = True
        '
        'ButtonU1
        '
        Me.ButtonU1.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU1.Location = New System.Drawing.Point(8, 16)
        Me.ButtonU1.Name = "ButtonU1"
        Me.ButtonU1.Size = New System.Drawing.Size(40, 24)
        Me.ButtonU1.TabIndex = 0
        Me.ButtonU1.Text = "U1"
        Me.ButtonU1.UseVisualStyleBackColor = True
        '
        'GroupBoxFrequentlyUsedCommands
        '
        Me.GroupBoxFrequentlyUsedCommands.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonUS)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonRS)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonGS)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonFS)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonESC)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSUB)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonEM)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonCAN)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonETB)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSYN)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonNAK)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonDC4)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonDC3)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonDC2)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonDC1)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonDLE)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSI)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSO)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonCR)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonFF)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonVT)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonLF)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonHT)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonBS)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonBEL)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonACK)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonENQ)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonEOT)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonETX)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSTX)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonSOH)
        Me.GroupBoxFrequentlyUsedCommands.Controls.Add(Me.ButtonNUL)
        Me.GroupBoxFrequentlyUsedCommands.Location = New System.Drawing.Point(8, 64)
        Me.GroupBoxFrequentlyUsedCommands.Name = "GroupBoxFrequentlyUsedCommands"
        Me.GroupBoxFrequentlyUsedCommands.Size = New System.Drawing.Size(336, 120)
        Me.GroupBoxFrequentlyUsedCommands.TabIndex = 5
        Me.GroupBoxFrequentlyUsedCommands.TabStop = False
        Me.GroupBoxFrequentlyUsedCommands.Text = "Frequently used commands (00-1F Hex format)"
        '
        'ButtonUS
        '
        Me.ButtonUS.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUS.Location = New System.Drawing.Point(288, 88)
        Me.ButtonUS.Name = "ButtonUS"
        Me.ButtonUS.Size = New System.Drawing.Size(40, 24)
        Me.ButtonUS.TabIndex = 31
        Me.ButtonUS.Text = "US"
        Me.ButtonUS.UseVisualStyleBackColor = True
        '
        'ButtonRS
        '
        Me.ButtonRS.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRS.Location = New System.Drawing.Point(248, 88)
        Me.ButtonRS.Name = "ButtonRS"
        Me.ButtonRS.Size = New System.Drawing.Size(40, 24)
        Me.ButtonRS.TabIndex = 30
        Me.ButtonRS.Text = "RS"
        Me.ButtonRS.UseVisualStyleBackColor = True
        '
        'ButtonGS
        '
        Me.ButtonGS.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGS.Location = New System.Drawing.Point(208, 88)
        Me.ButtonGS.Name = "ButtonGS"
        Me.ButtonGS.Size = New System.Drawing.Size(40, 24)
        Me.ButtonGS.TabIndex = 29
        Me.ButtonGS.Text = "GS"
        Me.ButtonGS.UseVisualStyleBackColor = True
        '
        'ButtonFS
        '
        Me.ButtonFS.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFS.Location = New System.Drawing.Point(168, 88)
        Me.ButtonFS.Name = "ButtonFS"
        Me.ButtonFS.Size = New System.Drawing.Size(40, 24)
        Me.ButtonFS.TabIndex = 28
        Me.ButtonFS.Text = "FS"
        Me.ButtonFS.UseVisualStyleBackColor = True
        '
        'ButtonESC
        '
        Me.ButtonESC.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonESC.Location = New System.Drawing.Point(128, 88)
        Me.ButtonESC.Name = "ButtonESC"
        Me.ButtonESC.Size = New System.Drawing.Size(40, 24)
        Me.ButtonESC.TabIndex = 27
        Me.ButtonESC.Text = "ESC"
        Me.ButtonESC.UseVisualStyleBackColor = True
        '
        'ButtonSUB
        '
        Me.ButtonSUB.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSUB.Location = New System.Drawing.Point(88, 88)
        Me.ButtonSUB.Name = "ButtonSUB"
        Me.ButtonSUB.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSUB.TabIndex = 26
        Me.ButtonSUB.Text = "SUB"
        Me.ButtonSUB.UseVisualStyleBackColor = True
        '
        'ButtonEM
        '
        Me.ButtonEM.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEM.Location = New System.Drawing.Point(48, 88)
        Me.ButtonEM.Name = "ButtonEM"
        Me.ButtonEM.Size = New System.Drawing.Size(40, 24)
        Me.ButtonEM.TabIndex = 25
        Me.ButtonEM.Text = "EM"
        Me.ButtonEM.UseVisualStyleBackColor = True
        '
        'ButtonCAN
        '
        Me.ButtonCAN.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCAN.Location = New System.Drawing.Point(8, 88)
        Me.ButtonCAN.Name = "ButtonCAN"
        Me.ButtonCAN.Size = New System.Drawing.Size(40, 24)
        Me.ButtonCAN.TabIndex = 24
        Me.ButtonCAN.Text = "CAN"
        Me.ButtonCAN.UseVisualStyleBackColor = True
        '
        'ButtonETB
        '
        Me.ButtonETB.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonETB.Location = New System.Drawing.Point(288, 64)
        Me.ButtonETB.Name = "ButtonETB"
        Me.ButtonETB.Size = New System.Drawing.Size(40, 24)
        Me.ButtonETB.TabIndex = 23
        Me.ButtonETB.Text = "ETB"
        Me.ButtonETB.UseVisualStyleBackColor = True
        '
        'ButtonSYN
        '
        Me.ButtonSYN.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSYN.Location = New System.Drawing.Point(248, 64)
        Me.ButtonSYN.Name = "ButtonSYN"
        Me.ButtonSYN.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSYN.TabIndex = 22
        Me.ButtonSYN.Text = "SYN"
        Me.ButtonSYN.UseVisualStyleBackColor = True
        '
        'ButtonNAK
        '
        Me.ButtonNAK.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNAK.Location = New System.Drawing.Point(208, 64)
        Me.ButtonNAK.Name = "ButtonNAK"
        Me.ButtonNAK.Size = New System.Drawing.Size(40, 24)
        Me.ButtonNAK.TabIndex = 21
        Me.ButtonNAK.Text = "NAK"
        Me.ButtonNAK.UseVisualStyleBackColor = True
        '
        'ButtonDC4
        '
        Me.ButtonDC4.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC4.Location = New System.Drawing.Point(168, 64)
        Me.ButtonDC4.Name = "ButtonDC4"
        Me.ButtonDC4.Size = New System.Drawing.Size(40, 24)
        Me.ButtonDC4.TabIndex = 20
        Me.ButtonDC4.Text = "DC4"
        Me.ButtonDC4.UseVisualStyleBackColor = True
        '
        'ButtonDC3
        '
        Me.ButtonDC3.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC3.Location = New System.Drawing.Point(128, 64)
        Me.ButtonDC3.Name = "ButtonDC3"
        Me.ButtonDC3.Size = New System.Drawing.Size(40, 24)
        Me.ButtonDC3.TabIndex = 19
        Me.ButtonDC3.Text = "DC3"
        Me.ButtonDC3.UseVisualStyleBackColor = True
        '
        'ButtonDC2
        '
        Me.ButtonDC2.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC2.Location = New System.Drawing.Point(88, 64)
        Me.ButtonDC2.Name = "ButtonDC2"
        Me.ButtonDC2.Size = New System.Drawing.Size(40, 24)
        Me.ButtonDC2.TabIndex = 18
        Me.ButtonDC2.Text = "DC2"
        Me.ButtonDC2.UseVisualStyleBackColor = True
        '
        'ButtonDC1
        '
        Me.ButtonDC1.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC1.Location = New System.Drawing.Point(48, 64)
        Me.ButtonDC1.Name = "ButtonDC1"
        Me.ButtonDC1.Size = New System.Drawing.Size(40, 24)
        Me.ButtonDC1.TabIndex = 17
        Me.ButtonDC1.Text = "DC1"
        Me.ButtonDC1.UseVisualStyleBackColor = True
        '
        'ButtonDLE
        '
        Me.ButtonDLE.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDLE.Location = New System.Drawing.Point(8, 64)
        Me.ButtonDLE.Name = "ButtonDLE"
        Me.ButtonDLE.Size = New System.Drawing.Size(40, 24)
        Me.ButtonDLE.TabIndex = 16
        Me.ButtonDLE.Text = "DLE"
        Me.ButtonDLE.UseVisualStyleBackColor = True
        '
        'ButtonSI
        '
        Me.ButtonSI.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSI.Location = New System.Drawing.Point(288, 40)
        Me.ButtonSI.Name = "ButtonSI"
        Me.ButtonSI.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSI.TabIndex = 15
        Me.ButtonSI.Text = "SI"
        Me.ButtonSI.UseVisualStyleBackColor = True
        '
        'ButtonSO
        '
        Me.ButtonSO.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSO.Location = New System.Drawing.Point(248, 40)
        Me.ButtonSO.Name = "ButtonSO"
        Me.ButtonSO.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSO.TabIndex = 14
        Me.ButtonSO.Text = "SO"
        Me.ButtonSO.UseVisualStyleBackColor = True
        '
        'ButtonCR
        '
        Me.ButtonCR.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCR.Location = New System.Drawing.Point(208, 40)
        Me.ButtonCR.Name = "ButtonCR"
        Me.ButtonCR.Size = New System.Drawing.Size(40, 24)
        Me.ButtonCR.TabIndex = 13
        Me.ButtonCR.Text = "CR"
        Me.ButtonCR.UseVisualStyleBackColor = True
        '
        'ButtonFF
        '
        Me.ButtonFF.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFF.Location = New System.Drawing.Point(168, 40)
        Me.ButtonFF.Name = "ButtonFF"
        Me.ButtonFF.Size = New System.Drawing.Size(40, 24)
        Me.ButtonFF.TabIndex = 12
        Me.ButtonFF.Text = "FF"
        Me.ButtonFF.UseVisualStyleBackColor = True
        '
        'ButtonVT
        '
        Me.ButtonVT.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonVT.Location = New System.Drawing.Point(128, 40)
        Me.ButtonVT.Name = "ButtonVT"
        Me.ButtonVT.Size = New System.Drawing.Size(40, 24)
        Me.ButtonVT.TabIndex = 11
        Me.ButtonVT.Text = "VT"
        Me.ButtonVT.UseVisualStyleBackColor = True
        '
        'ButtonLF
        '
        Me.ButtonLF.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLF.Location = New System.Drawing.Point(88, 40)
        Me.ButtonLF.Name = "ButtonLF"
        Me.ButtonLF.Size = New System.Drawing.Size(40, 24)
        Me.ButtonLF.TabIndex = 10
        Me.ButtonLF.Text = "LF"
        Me.ButtonLF.UseVisualStyleBackColor = True
        '
        'ButtonHT
        '
        Me.ButtonHT.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonHT.Location = New System.Drawing.Point(48, 40)
        Me.ButtonHT.Name = "ButtonHT"
        Me.ButtonHT.Size = New System.Drawing.Size(40, 24)
        Me.ButtonHT.TabIndex = 9
        Me.ButtonHT.Text = "HT"
        Me.ButtonHT.UseVisualStyleBackColor = True
        '
        'ButtonBS
        '
        Me.ButtonBS.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBS.Location = New System.Drawing.Point(8, 40)
        Me.ButtonBS.Name = "ButtonBS"
        Me.ButtonBS.Size = New System.Drawing.Size(40, 24)
        Me.ButtonBS.TabIndex = 8
        Me.ButtonBS.Text = "BS"
        Me.ButtonBS.UseVisualStyleBackColor = True
        '
        'ButtonBEL
        '
        Me.ButtonBEL.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBEL.Location = New System.Drawing.Point(288, 16)
        Me.ButtonBEL.Name = "ButtonBEL"
        Me.ButtonBEL.Size = New System.Drawing.Size(40, 24)
        Me.ButtonBEL.TabIndex = 7
        Me.ButtonBEL.Text = "BEL"
        Me.ButtonBEL.UseVisualStyleBackColor = True
        '
        'ButtonACK
        '
        Me.ButtonACK.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonACK.Location = New System.Drawing.Point(248, 16)
        Me.ButtonACK.Name = "ButtonACK"
        Me.ButtonACK.Size = New System.Drawing.Size(40, 24)
        Me.ButtonACK.TabIndex = 6
        Me.ButtonACK.Text = "ACK"
        Me.ButtonACK.UseVisualStyleBackColor = True
        '
        'ButtonENQ
        '
        Me.ButtonENQ.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonENQ.Location = New System.Drawing.Point(208, 16)
        Me.ButtonENQ.Name = "ButtonENQ"
        Me.ButtonENQ.Size = New System.Drawing.Size(40, 24)
        Me.ButtonENQ.TabIndex = 5
        Me.ButtonENQ.Text = "ENQ"
        Me.ButtonENQ.UseVisualStyleBackColor = True
        '
        'ButtonEOT
        '
        Me.ButtonEOT.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEOT.Location = New System.Drawing.Point(168, 16)
        Me.ButtonEOT.Name = "ButtonEOT"
        Me.ButtonEOT.Size = New System.Drawing.Size(40, 24)
        Me.ButtonEOT.TabIndex = 4
        Me.ButtonEOT.Text = "EOT"
        Me.ButtonEOT.UseVisualStyleBackColor = True
        '
        'ButtonETX
        '
        Me.ButtonETX.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonETX.Location = New System.Drawing.Point(128, 16)
        Me.ButtonETX.Name = "ButtonETX"
        Me.ButtonETX.Size = New System.Drawing.Size(40, 24)
        Me.ButtonETX.TabIndex = 3
        Me.ButtonETX.Text = "ETX"
        Me.ButtonETX.UseVisualStyleBackColor = True
        '
        'ButtonSTX
        '
        Me.ButtonSTX.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSTX.Location = New System.Drawing.Point(88, 16)
        Me.ButtonSTX.Name = "ButtonSTX"
        Me.ButtonSTX.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSTX.TabIndex = 2
        Me.ButtonSTX.Text = "STX"
        Me.ButtonSTX.UseVisualStyleBackColor = True
        '
        'ButtonSOH
        '
        Me.ButtonSOH.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSOH.Location = New System.Drawing.Point(48, 16)
        Me.ButtonSOH.Name = "ButtonSOH"
        Me.ButtonSOH.Size = New System.Drawing.Size(40, 24)
        Me.ButtonSOH.TabIndex = 1
        Me.ButtonSOH.Text = "SOH"
        Me.ButtonSOH.UseVisualStyleBackColor = True
        '
        'ButtonNUL
        '
        Me.ButtonNUL.Font = New System.Drawing.Font("Courier New", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNUL.Location = New System.Drawing.Point(8, 16)
        Me.ButtonNUL.Name = "ButtonNUL"
        Me.ButtonNUL.Size = New System.Drawing.Size(40, 24)
        Me.ButtonNUL.TabIndex = 0
        Me.ButtonNUL.Text = "NUL"
        Me.ButtonNUL.UseVisualStyleBackColor = True
        '
        'GroupBoxSend
        '
        Me.GroupBoxSend.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxSend.Controls.Add(Me.ComboBoxSignal)
        Me.GroupBoxSend.Controls.Add(Me.LabelSignal)
        Me.GroupBoxSend.Controls.Add(Me.TextBoxCaption)
        Me.GroupBoxSend.Controls.Add(Me.ButtonClear)
        Me.GroupBoxSend.Controls.Add(Me.ButtonStop)
        Me.GroupBoxSend.Controls.Add(Me.Label5)
        Me.GroupBoxSend.Controls.Add(Me.Label4)
        Me.GroupBoxSend.Controls.Add(Me.TextBoxInterval)
        Me.GroupBoxSend.Controls.Add(Me.Label3)
        Me.GroupBoxSend.Controls.Add(Me.TextBoxRepeat)
        Me.GroupBoxSend.Controls.Add(Me.Label2)
        Me.GroupBoxSend.Controls.Add(Me.TextBoxDelay)
        Me.GroupBoxSend.Controls.Add(Me.Label1)
        Me.GroupBoxSend.Controls.Add(Me.TextBoxSend)
        Me.GroupBoxSend.Controls.Add(Me.ButtonSend)
        Me.GroupBoxSend.Controls.Add(Me.ButtonOK)
        Me.GroupBoxSend.Controls.Add(Me.LabelCaption)
        Me.GroupBoxSend.Location = New System.Drawing.Point(8, 192)
        Me.GroupBoxSend.Name = "GroupBoxSend"
        Me.GroupBoxSend.Size = New System.Drawing.Size(752, 80)
        Me.GroupBoxSend.TabIndex = 4
        Me.GroupBoxSend.TabStop = False
        Me.GroupBoxSend.Text = "Bytes to send"
        '
        'ComboBoxSignal
        '
        Me.ComboBoxSignal.FormattingEnabled = True
        Me.ComboBoxSignal.Location = New System.Drawing.Point(528, 48)
        Me.ComboBoxSignal.Name = "ComboBoxSignal"
        Me.ComboBoxSignal.Size = New System.Drawing.Size(104, 21)
        Me.ComboBoxSignal.TabIndex = 17
        '
        'LabelSignal
        '
        Me.LabelSignal.AutoSize = True
        Me.LabelSignal.Location = New System.Drawing.Point(488, 51)
        Me.LabelSignal.Name = "LabelSignal"
        Me.LabelSignal.Size = New System.Drawing.Size(42, 15)
        Me.LabelSignal.TabIndex = 16
        Me.LabelSignal.Text = "Signal"
        '
        'TextBoxCaption
        '
        Me.TextBoxCaption.Location = New System.Drawing.Point(440, 48)
        Me.TextBoxCaption.MaxLength = 3
        Me.TextBoxCaption.Name = "TextBoxCaption"
        Me.TextBoxCaption.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxCaption.TabIndex = 14
        '
        'ButtonClear
        '
        Me.ButtonClear.Location = New System.Drawing.Point(696, 46)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(48, 24)
        Me.ButtonClear.TabIndex = 13
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonStop
        '
        Me.ButtonStop.Location = New System.Drawing.Point(640, 46)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(48, 24)
        Me.ButtonStop.TabIndex = 12
        Me.ButtonStop.Text = "Stop"
        Me.ButtonStop.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(344, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "x1/10s"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(96, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "x1/10s"
        '
        'TextBoxInterval
        '
        Me.TextBoxInterval.Location = New System.Drawing.Point(296, 48)
        Me.TextBoxInterval.Name = "TextBoxInterval"
        Me.TextBoxInterval.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxInterval.TabIndex = 9
        Me.TextBoxInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(248, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Interval"
        '
        'TextBoxRepeat
        '
        Me.TextBoxRepeat.Location = New System.Drawing.Point(192, 48)
        Me.TextBoxRepeat.Name = "TextBoxRepeat"
        Me.TextBoxRepeat.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxRepeat.TabIndex = 7
        Me.TextBoxRepeat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Repeat"
        '
        'TextBoxDelay
        '
        Me.TextBoxDelay.Location = New System.Drawing.Point(48, 48)
        Me.TextBoxDelay.Name = "TextBoxDelay"
        Me.TextBoxDelay.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxDelay.TabIndex = 5
        Me.TextBoxDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Delay"
        '
        'TextBoxSend
        '
        Me.TextBoxSend.Location = New System.Drawing.Point(8, 18)
        Me.TextBoxSend.Multiline = True
        Me.TextBoxSend.Name = "TextBoxSend"
        Me.TextBoxSend.Size = New System.Drawing.Size(680, 20)
        Me.TextBoxSend.TabIndex = 2
        '
        'ButtonSend
        '
        Me.ButtonSend.Location = New System.Drawing.Point(696, 16)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(48, 24)
        Me.ButtonSend.TabIndex = 3
        Me.ButtonSend.Text = "Send"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(696, 16)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(48, 56)
        Me.ButtonOK.TabIndex = 18
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Location = New System.Drawing.Point(392, 51)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(49, 15)
        Me.LabelCaption.TabIndex = 15
        Me.LabelCaption.Text = "Caption"
        '
        'GroupBoxDataFormatRX
        '
        Me.GroupBoxDataFormatRX.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxDataFormatRX.Controls.Add(Me.RadioButtonAsciiRX)
        Me.GroupBoxDataFormatRX.Controls.Add(Me.RadioButtonHexRX)
        Me.GroupBoxDataFormatRX.Controls.Add(Me.RadioButtonDecRX)
        Me.GroupBoxDataFormatRX.Controls.Add(Me.RadioButtonOctRX)
        Me.GroupBoxDataFormatRX.Controls.Add(Me.RadioButtonBinRX)
        Me.GroupBoxDataFormatRX.Location = New System.Drawing.Point(504, 16)
        Me.GroupBoxDataFormatRX.Name = "GroupBoxDataFormatRX"
        Me.GroupBoxDataFormatRX.Size = New System.Drawing.Size(256, 40)
        Me.GroupBoxDataFormatRX.TabIndex = 1
        Me.GroupBoxDataFormatRX.TabStop = False
        Me.GroupBoxDataFormatRX.Text = "Data Format RX"
        '
        'RadioButtonAsciiRX
        '
        Me.RadioButtonAsciiRX.AutoSize = True
        Me.RadioButtonAsciiRX.Location = New System.Drawing.Point(200, 16)
        Me.RadioButtonAsciiRX.Name = "RadioButtonAsciiRX"
        Me.RadioButtonAsciiRX.Size = New System.Drawing.Size(50, 19)
        Me.RadioButtonAsciiRX.TabIndex = 4
        Me.RadioButtonAsciiRX.TabStop = True
        Me.RadioButtonAsciiRX.Text = "Ascii"
        Me.RadioButtonAsciiRX.UseVisualStyleBackColor = True
        '
        'RadioButtonHexRX
        '
        Me.RadioButtonHexRX.AutoSize = True
        Me.RadioButtonHexRX.Location = New System.Drawing.Point(152, 16)
        Me.RadioButtonHexRX.Name = "RadioButtonHexRX"
        Me.RadioButtonHexRX.Size = New System.Drawing.Size(47, 19)
        Me.RadioButtonHexRX.TabIndex = 3
        Me.RadioButtonHexRX.TabStop = True
        Me.RadioButtonHexRX.Text = "Hex"
        Me.RadioButtonHexRX.UseVisualStyleBackColor = True
        '
        'RadioButtonDecRX
        '
        Me.RadioButtonDecRX.AutoSize = True
        Me.RadioButtonDecRX.Location = New System.Drawing.Point(104, 16)
        Me.RadioButtonDecRX.Name = "RadioButtonDecRX"
        Me.RadioButtonDecRX.Size = New System.Drawing.Size(47, 19)
        Me.RadioButtonDecRX.TabIndex = 2
        Me.RadioButtonDecRX.TabStop = True
        Me.RadioButtonDecRX.Text = "Dec"
        Me.RadioButtonDecRX.UseVisualStyleBackColor = True
        '
        'RadioButtonOctRX
        '
        Me.RadioButtonOctRX.AutoSize = True
        Me.RadioButtonOctRX.Location = New System.Drawing.Point(56, 16)
        Me.RadioButtonOctRX.Name = "RadioButtonOctRX"
        Me.RadioButtonOctRX.Size = New System.Drawing.Size(43, 19)
        Me.RadioButtonOctRX.TabIndex = 1
        Me.RadioButtonOctRX.TabStop = True
        Me.RadioButtonOctRX.Text = "Oct"
        Me.RadioButtonOctRX.UseVisualStyleBackColor = True
        '
        'RadioButtonBinRX
        '
        Me.RadioButtonBinRX.AutoSize = True
        Me.RadioButtonBinRX.Location = New System.Drawing.Point(8, 16)
        Me.RadioButtonBinRX.Name = "RadioButtonBinRX"
        Me.RadioButtonBinRX.Size = New System.Drawing.Size(43, 19)
        Me.RadioButtonBinRX.TabIndex = 0
        Me.RadioButtonBinRX.TabStop = True
        Me.RadioButtonBinRX.Text = "Bin"
        Me.RadioButtonBinRX.UseVisualStyleBackColor = True
        '
        'GroupBoxDataFormatTX
        '
        Me.GroupBoxDataFormatTX.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxDataFormatTX.Controls.Add(Me.RadioButtonAsciiTX)
        Me.GroupBoxDataFormatTX.Controls.Add(Me.RadioButtonHexTX)
        Me.GroupBoxDataFormatTX.Controls.Add(Me.RadioButtonDecTX)
        Me.GroupBoxDataFormatTX.Controls.Add(Me.RadioButtonOctTX)
        Me.GroupBoxDataFormatTX.Controls.Add(Me.RadioButtonBinTX)
        Me.GroupBoxDataFormatTX.Location = New System.Drawing.Point(8, 16)
        Me.GroupBoxDataFormatTX.Name = "GroupBoxDataFormatTX"
        Me.GroupBoxDataFormatTX.Size = New System.Drawing.Size(256, 40)
        Me.GroupBoxDataFormatTX.TabIndex = 0
        Me.GroupBoxDataFormatTX.TabStop = False
        Me.GroupBoxDataFormatTX.Text = "Data Format TX"
        '
        'RadioButtonAsciiTX
        '
        Me.RadioButtonAsciiTX.AutoSize = True
        Me.RadioButtonAsciiTX.Location = New System.Drawing.Point(200, 16)
        Me.RadioButtonAsciiTX.Name = "RadioButtonAsciiTX"
        Me.RadioButtonAsciiTX.Size = New System.Drawing.Size(50, 19)
        Me.RadioButtonAsciiTX.TabIndex = 4
        Me.RadioButtonAsciiTX.TabStop = True
        Me.RadioButtonAsciiTX.Text = "Ascii"
        Me.RadioButtonAsciiTX.UseVisualStyleBackColor = True
        '
        'RadioButtonHexTX
        '
        Me.RadioButtonHexTX.AutoSize = True
        Me.RadioButtonHexTX.Location = New System.Drawing.Point(152, 16)
        Me.RadioButtonHexTX.Name = "RadioButtonHexTX"
        Me.RadioButtonHexTX.Size = New System.Drawing.Size(47, 19)
        Me.RadioButtonHexTX.TabIndex = 3
        Me.RadioButtonHexTX.TabStop = True
        Me.RadioButtonHexTX.Text = "Hex"
        Me.RadioButtonHexTX.UseVisualStyleBackColor = True
        '
        'RadioButtonDecTX
        '
        Me.RadioButtonDecTX.AutoSize = True
        Me.RadioButtonDecTX.Location = New System.Drawing.Point(104, 16)
        Me.RadioButtonDecTX.Name = "RadioButtonDecTX"
        Me.RadioButtonDecTX.Size = New System.Drawing.Size(47, 19)
        Me.RadioButtonDecTX.TabIndex = 2
        Me.RadioButtonDecTX.TabStop = True
        Me.RadioButtonDecTX.Text = "Dec"
        Me.RadioButtonDecTX.UseVisualStyleBackColor = True
        '
        'RadioButtonOctTX
        '
        Me.RadioButtonOctTX.AutoSize = True
        Me.RadioButtonOctTX.Location = New System.Drawing.Point(56, 16)
        Me.RadioButtonOctTX.Name = "RadioButtonOctTX"
        Me.RadioButtonOctTX.Size = New System.Drawing.Size(43, 19)
        Me.RadioButtonOctTX.TabIndex = 1
        Me.RadioButtonOctTX.TabStop = True
        Me.RadioButtonOctTX.Text = "Oct"
        Me.RadioButtonOctTX.UseVisualStyleBackColor = True
        '
        'RadioButtonBinTX
        '
        Me.RadioButtonBinTX.AutoSize = True
        Me.RadioButtonBinTX.Location = New System.Drawing.Point(8, 16)
        Me.RadioButtonBinTX.Name = "RadioButtonBinTX"
        Me.RadioButtonBinTX.Size = New System.Drawing.Size(43, 19)
        Me.RadioButtonBinTX.TabIndex = 0
        Me.RadioButtonBinTX.TabStop = True
        Me.RadioButtonBinTX.Text = "Bin"
        Me.RadioButtonBinTX.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'ColumnCtrl
        '
        Me.ColumnCtrl.HeaderText = "Ctrl"
        Me.ColumnCtrl.Name = "ColumnCtrl"
        Me.ColumnCtrl.ReadOnly = True
        Me.ColumnCtrl.Width = 30
        '
        'ColumnBin
        '
        Me.ColumnBin.HeaderText = "Bin"
        Me.ColumnBin.Name = "ColumnBin"
        Me.ColumnBin.ReadOnly = True
        Me.ColumnBin.Width = 70
        '
        'ColumnOct
        '
        Me.ColumnOct.HeaderText = "Oct"
        Me.ColumnOct.Name = "ColumnOct"
        Me.ColumnOct.ReadOnly = True
        Me.ColumnOct.Width = 40
        '
        'ColumnDec
        '
        Me.ColumnDec.HeaderText = "Dec"
        Me.ColumnDec.Name = "ColumnDec"
        Me.ColumnDec.ReadOnly = True
        Me.ColumnDec.Width = 40
        '
        'ColumnHexa
        '
        Me.ColumnHexa.HeaderText = "Hex"
        Me.ColumnHexa.Name = "ColumnHexa"
        Me.ColumnHexa.ReadOnly = True
        Me.ColumnHexa.Width = 40
        '
        'ColumnAscii
        '
        Me.ColumnAscii.HeaderText = "Ascii"
        Me.ColumnAscii.Name = "ColumnAscii"
        Me.ColumnAscii.ReadOnly = True
        Me.ColumnAscii.Width = 60
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1103, 679)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SerialPort Manager - Copyright 2011 Brightline Tools - http://www.brightline-tools" & _
            ".example"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBoxOptions.ResumeLayout(False)
        Me.GroupBoxOptions.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControlAsciiTable.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridViewAsciiTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBoxCommandes.ResumeLayout(False)
        Me.GroupBoxPins.ResumeLayout(False)
        Me.GroupBoxPins.PerformLayout()
        CType(Me.PictureBoxBRK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDSR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTXD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRXD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxProgrammableCommands.ResumeLayout(False)
        Me.GroupBoxFrequentlyUsedCommands.ResumeLayout(False)
        Me.GroupBoxSend.ResumeLayout(False)
        Me.GroupBoxSend.PerformLayout()
        Me.GroupBoxDataFormatRX.ResumeLayout(False)
        Me.GroupBoxDataFormatRX.PerformLayout()
        Me.GroupBoxDataFormatTX.ResumeLayout(False)
        Me.GroupBoxDataFormatTX.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
