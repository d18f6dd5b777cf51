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
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHexa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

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

End Class
