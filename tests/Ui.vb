Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user and the host do: shows Form1 on the settings of a first start,
''' answers the dialogs it opens (message boxes are read and closed, a file dialog gets FileName or
''' Cancel, the print dialog gets PrintAnswer) and raises what Mono never raises.
''' </summary>
Friend NotInheritable Class Ui
    Implements IDisposable

    Friend ReadOnly Form As Form1
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>What a file dialog is answered with; Nothing cancels it.</summary>
    Friend FileName As String
    Friend PrintAnswer As String = "OK"
    Private ReadOnly Watcher As New Timer With {.Interval = 100}

    Friend Sub New(Optional form As Form1 = Nothing)
        AddHandler Watcher.Tick, AddressOf AnswerDialogs
        Watcher.Start()
        If form Is Nothing Then
            Global.SerialPort.My.MySettings.Default.Reset()
            form = New Form1()
            form.Show()
        End If
        Me.Form = form
        Pump(100)
        Device.Clear()
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                Press(dialog, "OK")
            ElseIf dialog.GetType().Name = "DialogForm" Then
                Dim nameBox = Controls(dialog).OfType(Of ComboBox)().FirstOrDefault(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown)
                If nameBox Is Nothing Then
                    Press(dialog, PrintAnswer)
                ElseIf FileName Is Nothing Then
                    Press(dialog, "Cancel")
                Else
                    nameBox.Text = FileName
                    Press(dialog, "Save", "Open")
                End If
            End If
        Next
    End Sub

    Private Shared Sub Press(dialog As Form, ParamArray texts As String())
        Dim button = Controls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) texts.Contains(b.Text))
        If button IsNot Nothing Then button.PerformClick()
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(Controls(child)))
    End Function

    ''' <summary>The log of the form, with the line breaks of any origin as vbLf.</summary>
    Friend ReadOnly Property Log As String
        Get
            Return Form.RichTextBoxCommunications.Text.Replace(vbCr, "")
        End Get
    End Property

    ''' <summary>Raises a control's event as the host does for a user, e.g. Raise(box, "Leave").</summary>
    Friend Shared Sub Raise(target As Control, eventName As String)
        GetType(Control).GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Calls one of the form's private members, as the host calls an event handler.</summary>
    Friend Function Invoke(name As String, ParamArray args As Object()) As Object
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, args)
    End Function

    ''' <summary>
    ''' Calls a SerialPort event handler of the form on a worker thread, as the host raises it, with
    ''' cross-thread checks on as under a debugger, and runs the form until it returns.
    ''' </summary>
    Friend Sub RaiseFromPort(name As String, args As EventArgs)
        Dim failure As Exception = Nothing
        Dim host As New Threading.Thread(
            Sub()
                Try
                    Invoke(name, Form.SerialPort, args)
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        Control.CheckForIllegalCrossThreadCalls = True
        host.Start()
        While host.IsAlive
            Pump(10)
        End While
        Control.CheckForIllegalCrossThreadCalls = False
        If failure IsNot Nothing Then Throw failure
    End Sub

    Friend Function Field(name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>True when a pin picture shows the green PinOn image.</summary>
    Friend Shared Function IsOn(picture As PictureBox) As Boolean
        Return DirectCast(picture.Image, Drawing.Bitmap).GetPixel(8, 8).G > 180
    End Function

    ''' <summary>Lets the form run its events and timers for a while.</summary>
    Friend Shared Sub Pump(milliseconds As Integer)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < milliseconds
    End Sub

    ''' <summary>Waits, running the form, until the program's end of the port holds count bytes.</summary>
    Friend Sub WaitForPort(count As Integer)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        While Form.SerialPort.BytesToRead < count AndAlso watch.ElapsedMilliseconds < 3000
            Pump(20)
        End While
    End Sub

    ''' <summary>Programs user button number in programming mode, as a user does, and clicks OK.</summary>
    Friend Sub ProgramButton(number As Integer, caption As String, data As String, signal As String, delay As String, repeat As String, interval As String)
        DirectCast(Form.GroupBoxProgrammableCommands.Controls("ButtonU" & number), Button).PerformClick()
        Form.TextBoxCaption.Text = caption
        Form.TextBoxSend.Text = data
        Form.ComboBoxSignal.Text = signal
        Form.TextBoxDelay.Text = delay
        Form.TextBoxRepeat.Text = repeat
        Form.TextBoxInterval.Text = interval
        Form.ButtonOK.PerformClick()
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        Form.Dispose()
        Watcher.Stop()
        Watcher.Dispose()
    End Sub

End Class

''' <summary>The device end of the stand-in serial port (/tmp/serialport-device), read all along.</summary>
Friend Module Device

    Private ReadOnly Received As New List(Of Byte)
    Private Writer As FileStream

    Private Sub Start()
        If Writer IsNot Nothing Then Exit Sub
        Dim reader As New FileStream("/tmp/serialport-device", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Writer = New FileStream("/tmp/serialport-device", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim thread As New Threading.Thread(
            Sub()
                Dim buffer(255) As Byte
                Do
                    Dim count = reader.Read(buffer, 0, buffer.Length)
                    SyncLock Received
                        Received.AddRange(buffer.Take(count))
                    End SyncLock
                Loop
            End Sub) With {.IsBackground = True}
        thread.Start()
    End Sub

    Friend Sub Clear()
        Start()
        Ui.Pump(50)
        SyncLock Received
            Received.Clear()
        End SyncLock
    End Sub

    ''' <summary>What the device has received, once it holds count bytes or after a wait.</summary>
    Friend Function Bytes(Optional count As Integer = Integer.MaxValue, Optional milliseconds As Integer = 3000) As Byte()
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do
            SyncLock Received
                If Received.Count >= count Then Exit Do
            End SyncLock
            Ui.Pump(20)
        Loop While watch.ElapsedMilliseconds < milliseconds
        SyncLock Received
            Return Received.ToArray()
        End SyncLock
    End Function

    Friend Sub Write(data As Byte())
        Start()
        Writer.Write(data, 0, data.Length)
        Writer.Flush()
    End Sub

End Module
