Imports System.Text.RegularExpressions

''' <summary>Issue "Sessions: new, save, open, print, automatic backup, and the "?" button".</summary>
Public Class SessionTests

    ''' <summary>
    ''' Each call gives a fresh name in the temp folder, so tests never share a file, and Finally
    ''' can delete it.
    ''' </summary>
    Private Shared Function NewFile() As String
        Return Path.Combine(Path.GetTempPath(), "session-" & Guid.NewGuid().ToString("N") & ".txt")
    End Function

    <Fact>
    Public Sub ASavedSessionComesBackWhenOpened()
        Dim file = NewFile()
        Try
            Using ui As New Ui()
                Dim form = ui.Form
                form.ToolStripComboBoxBauds.Text = "19200"
                form.ToolStripComboBoxParite.Text = "Even"
                form.ToolStripButtonProgramming.PerformClick()
                ' The buttons are programmed inside programming mode, which is then left, so the
                ' saved state holds U1 and U7.
                ui.ProgramButton(1, "Hi", "48 69", "DTR ON", "0", "0", "0")
                ui.ProgramButton(7, "Two", "12 34", "RTS OFF", "0", "0", "0")
                form.ToolStripButtonProgramming.PerformClick()
                form.RadioButtonDecTX.Checked = True
                form.RadioButtonBinRX.Checked = True
                form.TextBoxSend.Text = "1 2 3"
                ' Sending and then receiving one byte puts both kinds of line in the log that the
                ' save writes.
                form.ButtonSend.PerformClick()
                form.SerialPort.DiscardInBuffer()
                Device.Write(New Byte() {&H41})
                ui.WaitForPort(1)
                ui.Invoke("SerialPort_DataReceived", form.SerialPort, Nothing)
                form.TextBoxDelay.Text = "5"
                ' Leaving the notes spoils the tags that would end the saved block early.
                form.TextBoxNotes.Text = "first line" & vbCrLf & "second </notes> line"
                Ui.Raise(form.TextBoxNotes, "Leave")
                ' FileName answers the save dialog: AnswerDialogs types it into the dialog's name
                ' box and presses Save.
                ui.FileName = file
                form.EnregistrerToolStripButton.PerformClick()
                ' A save also makes the saved path the backup file.
                Assert.Equal(file, form.TextBoxBackupFile.Text)

                ' After New, every checked setting is changed, so Open has to restore each one
                ' rather than find it untouched.
                form.NouveauToolStripButton.PerformClick()
                form.ToolStripComboBoxBauds.Text = "9600"
                form.ToolStripComboBoxParite.Text = "None"
                form.RadioButtonHexTX.Checked = True
                form.RadioButtonAsciiRX.Checked = True
                form.OuvrirToolStripButton.PerformClick()

                Assert.Contains("Data sent : 1 2 3" & vbLf, ui.Log)
                ' The received byte 41 is logged in binary, because the RX format was Binary when
                ' it arrived.
                Assert.Contains("Data received : 01000001" & vbLf, ui.Log)
                Assert.Equal({"19200", "Even"}, {form.ToolStripComboBoxBauds.Text, form.ToolStripComboBoxParite.Text})
                Assert.True(form.RadioButtonDecTX.Checked)
                Assert.True(form.RadioButtonBinRX.Checked)
                Assert.Equal({"1 2 3", "5"}, {form.TextBoxSend.Text, form.TextBoxDelay.Text})
                Assert.Equal({"Hi", "Two"}, {form.ButtonU1.Text, form.ButtonU7.Text})
                ' The "</notes>" typed in the notes comes back as "< /notes >". The change made on
                ' Leave is what survives the round trip.
                Assert.Equal({"first line", "second < /notes > line"}, form.TextBoxNotes.Lines)
                Assert.Empty(ui.Messages)

                Device.Clear()
                ' U7's data is read in the TX format in force, Decimal after the reopen. So "12
                ' 34" goes out as the bytes 12 and 34, and its "RTS OFF" signal lowers RTS.
                form.ButtonU7.PerformClick()
                Assert.Equal(New Byte() {12, 34}, Device.Bytes(3, 500))
                Assert.False(form.SerialPort.RtsEnable)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub TheLastConfigurationWinsAndAFileWithoutOneChangesNothing()
        Dim first = NewFile(), second = NewFile(), plain = NewFile()
        Try
            Using ui As New Ui()
                Dim form = ui.Form
                form.ToolStripComboBoxBauds.Text = "19200"
                ui.FileName = first
                ' The first file is saved at 19200 and the second at 38400. FileName still names
                ' the second file when Open runs, so 38400 must return.
                form.EnregistrerToolStripButton.PerformClick()
                form.ToolStripComboBoxBauds.Text = "38400"
                ui.FileName = second
                form.EnregistrerToolStripButton.PerformClick()
                form.ToolStripComboBoxBauds.Text = "9600"
                form.OuvrirToolStripButton.PerformClick()
                Assert.Equal("38400", form.ToolStripComboBoxBauds.Text)

                ' A file whose text starts with the configuration block.
                Using box As New RichTextBox()
                    box.LoadFile(second, RichTextBoxStreamType.RichText)
                    ' Selecting from the start up to the last "<configuration>" and replacing the
                    ' selection with nothing leaves an RTF file whose text begins with that block.
                    box.Select(0, box.Text.LastIndexOf("<configuration>"))
                    box.SelectedText = ""
                    box.SaveFile(first, RichTextBoxStreamType.RichText)
                End Using
                form.ToolStripComboBoxBauds.Text = "9600"
                ui.FileName = first
                ' This file's configuration block sits at offset zero and must still be found,
                ' giving 38400 again.
                form.OuvrirToolStripButton.PerformClick()
                Assert.Equal("38400", form.ToolStripComboBoxBauds.Text)

                Using box As New RichTextBox()
                    box.Text = "a log and nothing else"
                    ' SaveFile with no stream type writes rich text that holds no configuration
                    ' block.
                    box.SaveFile(plain)
                End Using
                ui.FileName = plain
                form.OuvrirToolStripButton.PerformClick()
                ' The opened text replaces the log, but without a configuration block the baud
                ' rate stays at 38400.
                Assert.StartsWith("a log and nothing else", ui.Log)
                Assert.Equal("38400", form.ToolStripComboBoxBauds.Text)

                ' Cancel in either dialog changes nothing.
                ui.FileName = Nothing
                Dim log = ui.Log
                form.OuvrirToolStripButton.PerformClick()
                form.EnregistrerToolStripButton.PerformClick()
                Assert.Equal(log, ui.Log)
                ' The backup file is still the last saved path, the second file.
                Assert.Equal(second, form.TextBoxBackupFile.Text)
                Assert.Empty(ui.Messages)
            End Using
        Finally
            For Each file In {first, second, plain}
                IO.File.Delete(file)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub NewSessionStartsCleanAndFindsPortsInstalledSinceTheStart()
        Using ui As New Ui()
            Dim form = ui.Form
            ' The port is opened, a button programmed and the fields filled, so that New has all
            ' of this to undo.
            form.ButtonOpen.PerformClick()
            form.ToolStripButtonProgramming.PerformClick()
            ui.ProgramButton(2, "Two", "32", "DTR ON", "1", "1", "1")
            form.ToolStripButtonProgramming.PerformClick()
            form.TextBoxSend.Text = "41"
            form.TextBoxRepeat.Text = "4"
            form.TextBoxNotes.Text = "a note"
            form.TextBoxBackupFile.Text = "/tmp/backup.txt"
            ' socat creates a pseudo-terminal pair whose link /dev/ttyACM1 appears after the form
            ' has started, so only a fresh port scan by New can list it.
            Using socat = Diagnostics.Process.Start("socat", "pty,rawer,link=/dev/ttyACM1 pty,rawer,link=/tmp/serialport-device1")
                Try
                    Dim watch = Diagnostics.Stopwatch.StartNew()
                    ' The link is polled for up to five seconds, with the form running meanwhile.
                    While Not IO.File.Exists("/dev/ttyACM1") AndAlso watch.ElapsedMilliseconds < 5000
                        Ui.Pump(50)
                    End While
                    form.NouveauToolStripButton.PerformClick()
                    Assert.Contains("/dev/ttyACM1", form.ToolStripComboBoxPort.Items.Cast(Of String)())
                Finally
                    ' The process is killed and both links removed, so later tests see only
                    ' /dev/ttyACM0.
                    socat.Kill()
                    IO.File.Delete("/dev/ttyACM1")
                    IO.File.Delete("/tmp/serialport-device1")
                End Try
            End Using
            ' New selects /dev/ttyACM0 again, closes the port and empties the log.
            Assert.Equal("/dev/ttyACM0", form.ToolStripComboBoxPort.Text)
            Assert.False(form.SerialPort.IsOpen)
            Assert.Equal("", ui.Log)
            Assert.Equal({"", "", "0", "0", "0", ""}, {form.TextBoxNotes.Text, form.TextBoxSend.Text, form.TextBoxDelay.Text, form.TextBoxRepeat.Text, form.TextBoxInterval.Text, form.TextBoxBackupFile.Text})
            Assert.Equal("U2", form.ButtonU2.Text)
            Dim table = DirectCast(ui.Field("TableauCommandes"), String(,))
            ' Row 1 holds U2. It is reset to the default caption, empty data and signal, and "0"
            ' for the three counters.
            Assert.Equal({"U2", "", "", "0", "0", "0"}, Enumerable.Range(0, 6).Select(Function(column) table(1, column)))
        End Using
    End Sub

    <Fact>
    Public Sub PrintQueuesThePagesOfTheLogAndCancelQueuesNothing()
        ' CUPS keeps each queued job's data as a "d" file in its spool folder, so comparing
        ' listings before and after a print shows whether a job was queued.
        Dim jobs = Function() IO.Directory.GetFiles("/var/spool/cups", "d*")
        Using ui As New Ui()
            ' 150 lines make the log span more than one page. The asserted range is 2 to 10 pages.
            For line = 1 To 150
                ui.Form.RichTextBoxCommunications.AppendText("Line " & line & " of the log" & vbLf)
            Next
            Dim before = jobs()
            ' PrintAnswer makes AnswerDialogs press Cancel in the print dialog, so one second
            ' later the spool must be unchanged.
            ui.PrintAnswer = "Cancel"
            ui.Form.ImprimerToolStripButton.PerformClick()
            Ui.Pump(1000)
            Assert.Equal(before, jobs())

            ui.PrintAnswer = "OK"
            ui.Form.ImprimerToolStripButton.PerformClick()
            Dim watch = Diagnostics.Stopwatch.StartNew()
            ' The spool is polled for up to ten seconds until a new job file appears.
            While jobs().Length = before.Length AndAlso watch.ElapsedMilliseconds < 10000
                Ui.Pump(100)
            End While
            ' Single requires exactly one new job from the one click.
            Dim job = IO.File.ReadAllText(jobs().Except(before).Single())
            Assert.StartsWith("%!PS", job)
            ' Multiline makes ^ match at line starts. Each match runs lazily from a "%%Page:" line
            ' to the next "showpage" line, one match per printed page.
            Dim pages = Regex.Matches(job, "^%%Page: (?s:.*?)^showpage", RegexOptions.Multiline).Cast(Of Match)().ToList()
            Assert.InRange(pages.Count, 2, 10)
            ' Each page draws the text of its lines.
            Assert.All(pages, Sub(page) Assert.Contains("]TJ", page.Value))
        End Using
    End Sub

    <Fact>
    Public Sub AutomaticBackupAsksForAFileThenRewritesIt()
        Dim file = NewFile()
        Try
            Using ui As New Ui()
                Dim form = ui.Form
                ' An interval of "1" gives a timer interval of 60000 ms, so the box counts
                ' minutes.
                form.TextBoxIntervalleBackup.Text = "1"
                form.CheckBoxBackup.Checked = True
                Assert.True(form.TimerBackup.Enabled)
                Assert.Equal(60000, form.TimerBackup.Interval)

                ' Before any Save, the tick asks for a file as Save does.
                ui.FileName = file
                ' The tick is invoked directly rather than waited for. With no file saved yet, it
                ' opens the save dialog, which FileName answers.
                ui.Invoke("TimerBackup_Tick", form.TimerBackup, EventArgs.Empty)
                Assert.Equal(file, form.TextBoxBackupFile.Text)
                Assert.Contains("<configuration>", IO.File.ReadAllText(file))

                ' With FileName Nothing, any dialog would be cancelled. The second tick still
                ' writes the new log line, so it reuses TextBoxBackupFile without asking.
                ui.FileName = Nothing
                form.RichTextBoxCommunications.AppendText("written after the save" & vbLf)
                ui.Invoke("TimerBackup_Tick", form.TimerBackup, EventArgs.Empty)
                Assert.Contains("written after the save", IO.File.ReadAllText(file))
                ' The timer stays enabled after both ticks.
                Assert.True(form.TimerBackup.Enabled)
                Assert.Empty(ui.Messages)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub TheQuestionMarkShowsTheWindowsTitle()
        Using ui As New Ui()
            ui.Form.ToolStripButton.PerformClick()
            ' The only message shown is the window's own title.
            Assert.Equal({ui.Form.Text}, ui.Messages)
        End Using
    End Sub

End Class
