''' <summary>Issue "Build, start, serial-port stand-in, README and CI".</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs the program as its start command does (My.Application and its main form) and hands
    ''' the main form, once shown, to body; the form is closed after it.
    ''' </summary>
    Private Shared Sub RunProgram(body As Action(Of Ui))
        ' An exception inside the Tick handler would be raised within Main's message loop. So it
        ' is caught there, stored, and thrown again once Main returns.
        Dim failure As Exception = Nothing
        ' Main blocks until the form closes, so a timer on its message loop polls every 200 ms for
        ' the form to show.
        Dim starter As New Timer With {.Interval = 200}
        AddHandler starter.Tick,
            Sub()
                ' Nothing runs until Form1 exists and is visible.
                Dim main = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                If main Is Nothing OrElse Not main.Visible Then Exit Sub
                ' The timer is stopped first, so its tick cannot run again while body pumps
                ' events.
                starter.Stop()
                ' Given a form, Ui neither resets the settings nor creates a form. Disposing it
                ' closes the main form, which ends Main.
                Using ui As New Ui(main)
                    Try
                        body(ui)
                    Catch ex As Exception
                        failure = ex
                    End Try
                End Using
            End Sub
        starter.Start()
        Global.SerialPort.My.MyApplication.Main(New String() {})
        starter.Dispose()
        ' The failure is thrown on the test thread, with the original kept as the inner exception.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    <Fact>
    Public Sub StartShowsTheWindowInItsOpeningState()
        ' Resetting the settings first makes the window open in its default state.
        Global.SerialPort.My.MySettings.Default.Reset()
        RunProgram(
            Sub(ui)
                Dim form = ui.Form
                Assert.Contains("/dev/ttyACM0", form.ToolStripComboBoxPort.Items.Cast(Of String)())
                Assert.Equal("/dev/ttyACM0", form.ToolStripComboBoxPort.Text)
                Assert.Equal("9600", form.ToolStripComboBoxBauds.Text)
                Assert.Contains("19200", form.ToolStripComboBoxBauds.Items.Cast(Of String)())
                Assert.Equal({"5", "6", "7", "8"}, form.ToolStripComboBoxDataBits.Items.Cast(Of String)())
                Assert.Contains("Even", form.ToolStripComboBoxParite.Items.Cast(Of String)())
                Assert.Contains("Two", form.ToolStripComboBoxStopBits.Items.Cast(Of String)())
                Assert.Contains("RequestToSend", form.ToolStripComboBoxHandshake.Items.Cast(Of String)())
                ' ComboBoxSignal offers eight signal choices, and the ASCII table has one row for
                ' each of the 256 byte values.
                Assert.Equal(8, form.ComboBoxSignal.Items.Count)
                Assert.Equal(256, form.DataGridViewAsciiTable.Rows.Count)
                Assert.Equal("U1", form.ButtonU1.Text)
                Assert.Equal("U32", form.ButtonU32.Text)
                Assert.False(Ui.IsOn(form.PictureBoxDTR))
                Assert.False(form.GroupBoxOptions.Visible)
                Assert.False(form.ButtonOK.Visible)
                Assert.Equal("0", form.TextBoxDelay.Text)

                ' The Options button toggles the options group, and ButtonCloseOptions hides it as
                ' well.
                form.ToolStripButtonOptions.PerformClick()
                Assert.True(form.GroupBoxOptions.Visible)
                form.ToolStripButtonOptions.PerformClick()
                Assert.False(form.GroupBoxOptions.Visible)
                form.ToolStripButtonOptions.PerformClick()
                form.ButtonCloseOptions.PerformClick()
                Assert.False(form.GroupBoxOptions.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenUsesTheToolbarSettingsAndRefusesABadOne()
        Using ui As New Ui()
            ui.Form.ToolStripComboBoxBauds.Text = "19200"
            ui.Form.ButtonOpen.PerformClick()
            Assert.True(ui.Form.SerialPort.IsOpen)
            Assert.Equal(19200, ui.Form.SerialPort.BaudRate)
            ' ".*" accepts whatever follows "opened" before the settings. Opening then raises DTR
            ' and RTS and logs both.
            Assert.Matches("Serial Port /dev/ttyACM0 opened .*BaudRate 19200, DataBits 8, Parity None, StopBits One, Handshake None\n" &
                           "Signal sent : DTR ON \nSignal sent : RTS ON \n$", ui.Log)
            Assert.StartsWith("Serial Port /dev/ttyACM0 opened", ui.Form.ToolStripStatusLabel.Text)
            Assert.Contains("BaudRate 19200", ui.Form.ToolStripStatusLabel.Text)
            Assert.True(Ui.IsOn(ui.Form.PictureBoxDTR))
            ui.Form.ButtonClose.PerformClick()

            ' "fast" is no baud rate, so Open fails with a single message box and the port stays
            ' closed.
            ui.Form.ToolStripComboBoxBauds.Text = "fast"
            ui.Form.ButtonOpen.PerformClick()
            Assert.StartsWith("Cannot open Serial Port ", Assert.Single(ui.Messages))
            Assert.False(ui.Form.SerialPort.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub CloseLogsTheLinesAndRefusesAClosedPort()
        Using ui As New Ui()
            ui.Form.ButtonOpen.PerformClick()
            ui.Form.ButtonClose.PerformClick()
            Assert.False(ui.Form.SerialPort.IsOpen)
            ' Closing lowers DTR and RTS and logs both before the closing line.
            Assert.Matches("Signal sent : DTR OFF \nSignal sent : RTS OFF \nSerial Port /dev/ttyACM0 closed .*\n$", ui.Log)
            Assert.False(Ui.IsOn(ui.Form.PictureBoxRTS))

            ui.Form.ButtonClose.PerformClick()
            ' A second Close only warns, naming the port.
            Assert.Equal({"Serial Port /dev/ttyACM0 already closed."}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAreKeptFromOneStartToTheNext()
        Global.SerialPort.My.MySettings.Default.Reset()
        Try
            RunProgram(
                Sub(ui)
                    ui.Form.ToolStripComboBoxBauds.Text = "19200"
                    ui.Form.ToolStripComboBoxParite.Text = "Even"
                    ui.Form.CheckBoxAffichage.Checked = True
                End Sub)
            ' A new start reads the settings from their file, not from this process's memory.
            Global.SerialPort.My.MySettings.Default.Reload()
            ' The port in use at the first start was saved as /dev/ttyACM0.
            Assert.Equal("/dev/ttyACM0", Global.SerialPort.My.MySettings.Default.Port)
            ' A saved port that is gone gives way to the first one detected.
            Global.SerialPort.My.MySettings.Default.Port = "/dev/ttyACM9"
            ' The second start must bring back the baud rate, parity and display checkbox saved by
            ' the first.
            RunProgram(
                Sub(ui)
                    Assert.Equal("19200", ui.Form.ToolStripComboBoxBauds.Text)
                    Assert.Equal("Even", ui.Form.ToolStripComboBoxParite.Text)
                    Assert.True(ui.Form.CheckBoxAffichage.Checked)
                    Assert.Equal("/dev/ttyACM0", ui.Form.ToolStripComboBoxPort.Text)
                End Sub)
        Finally
            ' Resetting in Finally keeps these values from reaching any later start, even when an
            ' assertion fails.
            Global.SerialPort.My.MySettings.Default.Reset()
        End Try
    End Sub

End Class
