''' <summary>Issue "Programmable command buttons U1 to U32".</summary>
Public Class ProgrammableButtonTests

    ''' <summary>
    ''' Programming mode starts with the six editing fields disabled. Until a button U is chosen,
    ''' the six Enter events and the OK press each give the same warning, seven in all.
    ''' </summary>
    <Fact>
    Public Sub ProgrammingAButtonStoresItsSixFields()
        Using ui As New Ui()
            Dim form = ui.Form
            form.ToolStripButtonProgramming.PerformClick()
            Dim fields As Control() = {form.TextBoxSend, form.TextBoxDelay, form.TextBoxRepeat, form.TextBoxInterval, form.TextBoxCaption, form.ComboBoxSignal}
            Assert.All(fields, Sub(field) Assert.False(field.Enabled))
            For Each field In fields
                ' Raise calls OnEnter through reflection, so the Enter handler runs on a field
                ' that is still disabled.
                Ui.Raise(field, "Enter")
            Next
            form.ButtonOK.PerformClick()
            Assert.Equal(Enumerable.Repeat("Please choose a programmable command button !", 7), ui.Messages)

            ' ProgramButton clicks ButtonU3, fills caption, data, signal, delay, repeat and
            ' interval, then presses OK. The table row is the button number minus one, so U3 is
            ' row 2 and U7 is row 6.
            ui.ProgramButton(3, "Rst", "0D 0A", "DTR ON, RTS OFF", "0", "1", "0")
            ' The caption is left empty here, yet the button and column 0 of its row both read
            ' "U7" afterwards.
            ui.ProgramButton(7, "", "31", "", "2", "0", "0")
            Assert.Equal("Rst", form.ButtonU3.Text)
            Assert.Equal("U7", form.ButtonU7.Text)
            ' TableauCommandes is a private String(,) read through reflection. Its six columns
            ' follow ProgramButton's argument order: caption, data, signal, delay, repeat,
            ' interval.
            Dim table = DirectCast(ui.Field("TableauCommandes"), String(,))
            Assert.Equal({"Rst", "0D 0A", "DTR ON, RTS OFF", "0", "1", "0"}, Enumerable.Range(0, 6).Select(Function(column) table(2, column)))
            Assert.Equal({"U7", "31", "", "2", "0", "0"}, Enumerable.Range(0, 6).Select(Function(column) table(6, column)))

            ' Choosing a programmed button brings its fields back for editing.
            form.ButtonU3.PerformClick()
            Assert.Equal({"Rst", "0D 0A", "DTR ON, RTS OFF", "1"}, {form.TextBoxCaption.Text, form.TextBoxSend.Text, form.ComboBoxSignal.Text, form.TextBoxRepeat.Text})
            ' The group caption names the chosen button by number, which tells the user which slot
            ' OK will overwrite.
            Assert.StartsWith("Programming Button User #3", form.GroupBoxSend.Text)
            Assert.True(form.TextBoxSend.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Both ways out of programming mode, pressing the toolbar button again and pressing Stop, must
    ''' restore the send zone as it was before the mode began.
    ''' </summary>
    <Fact>
    Public Sub LeavingTheModeGivesBackTheSendZone()
        Using ui As New Ui()
            Dim form = ui.Form
            form.TextBoxSend.Text = "41 42"
            form.TextBoxDelay.Text = "3"
            Dim caption = form.GroupBoxSend.Text
            ' Each pass enters the mode afresh, so the Stop pass runs on a form that the toolbar
            ' pass has already restored once.
            For Each leave As Action In {Sub() form.ToolStripButtonProgramming.PerformClick(), Sub() form.ButtonStop.PerformClick()}
                form.ToolStripButtonProgramming.PerformClick()
                Assert.True(form.ButtonOK.Visible)
                Assert.False(form.ButtonSend.Visible)
                Assert.True(form.ComboBoxSignal.Visible)
                Assert.Contains("(Hex format)", form.GroupBoxSend.Text)
                ' Choosing U2 loads U2's fields into the send zone, so leaving must bring back "41
                ' 42" and "3" rather than keep U2's values.
                form.ButtonU2.PerformClick()

                leave()
                Assert.True(form.ButtonSend.Visible)
                Assert.False(form.ButtonOK.Visible)
                Assert.False(form.TextBoxCaption.Visible)
                Assert.False(form.LabelSignal.Visible)
                Assert.True(form.TextBoxSend.Enabled)
                Assert.True(form.TextBoxInterval.Enabled)
                Assert.Equal({"41 42", "3", caption}, {form.TextBoxSend.Text, form.TextBoxDelay.Text, form.GroupBoxSend.Text})
            Next
            ' Choosing a button before leaving is the normal path, so no warning may appear.
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub AProgrammedButtonSwitchesTheLinesThenSendsItsData()
        Using ui As New Ui()
            Dim form = ui.Form
            ' The button is programmed inside the mode, and the mode is left before the clicks,
            ' because only outside it does a click send.
            form.ToolStripButtonProgramming.PerformClick()
            ui.ProgramButton(3, "Rst", "0D 0A", "DTR ON, RTS OFF", "0", "1", "0")
            form.ToolStripButtonProgramming.PerformClick()

            ' An unprogrammed button only warns, and the port stays closed, so the click did not
            ' open it.
            form.ButtonU4.PerformClick()
            Assert.Equal({"Please programm this button before to use it."}, ui.Messages)
            Assert.False(form.SerialPort.IsOpen)

            form.ButtonU3.PerformClick()
            ' Repeat 1 sends "0D 0A" twice, four bytes. Asking Bytes for five with a 500 ms wait
            ' shows that no extra byte follows.
            Assert.Equal(New Byte() {&HD, &HA, &HD, &HA}, Device.Bytes(5, 500))
            ' Both signals are applied and logged before the data, and every log line carries the
            ' caption as prefix.
            Assert.Contains("Rst Signal sent : DTR ON " & vbLf & "Rst Signal sent : RTS OFF " & vbLf &
                            "Rst Data sent : 0D 0A " & vbLf & "Rst Data sent : 0D 0A " & vbLf, ui.Log)
            Assert.True(form.SerialPort.DtrEnable)
            Assert.False(form.SerialPort.RtsEnable)
            Assert.False(Ui.IsOn(form.PictureBoxRTS))
        End Using
    End Sub

End Class
