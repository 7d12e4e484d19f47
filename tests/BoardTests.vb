' The board behind the port is the stand-in of stubs/SerialPort.vb: it writes each frame it is
' sent on standard output.
Public Class BoardTests

    ''' <summary>
    ''' Holds everything written to standard output; the board behind the port writes each frame
    ''' here, so tests search this text for frames.
    ''' </summary>
    Private ReadOnly Board As New IO.StringWriter()

    Sub New()
        ' Redirects the console before any form opens, so that every frame the board writes during
        ' this test lands in Board.
        Console.SetOut(Board)
    End Sub

    <Fact>
    Sub PortNamesFillTheList()
        Using form = Open()
            Dim names = New Microsoft.VisualBasic.Devices.Computer().Ports.SerialPortNames
            ' The list may be filled after the form shows, so the test waits until it has as many
            ' items as the platform reports ports.
            Assert.True(WaitFor(Function() form.ListBox1.Items.Count = names.Count))
            Assert.Equal(names, form.ListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Sub PowerButtonConnectsToTheChosenPortAndDisconnects()
        Using form = Open()
            ' With no port chosen, the power button shows a message box with this caption and
            ' leaves the port closed.
            Assert.Equal("COMポートエラー", Answer(AddressOf form.Bt_COM.PerformClick))
            Assert.False(form.SerialPort1.IsOpen)
            Connect(form)
            Assert.True(form.SerialPort1.IsOpen)
            Assert.Equal(form.ListBox1.Items(0) + " で通信中", form.Tx_Com1.Text)
            Assert.Equal(Color.FromArgb(0, &HC0, 0), CType(form.Bt_COM.Image, Bitmap).GetPixel(0, 0))
            form.Bt_COM.PerformClick()
            Assert.True(WaitFor(Function() Not form.SerialPort1.IsOpen))
            Assert.Equal("", form.Tx_Com1.Text)
            Dim off = form.Bt_COM.Image
            Assert.NotEqual(Color.FromArgb(0, &HC0, 0), CType(off, Bitmap).GetPixel(0, 0))
            ' WaitFor must time out here: for 100 ms the off image must not be swapped for
            ' another.
            Assert.False(WaitFor(Function() form.Bt_COM.Image IsNot off, 100))
            ' The board's Open throws IOException for a name it does not list, and the form is
            ' expected to answer with a box captioned "エラー".
            form.ListBox1.SelectedIndex = form.ListBox1.Items.Add("/dev/gone")
            Mouse(form.ListBox1, "OnMouseClick")
            Assert.Equal("エラー", Answer(AddressOf form.Bt_COM.PerformClick))
            Assert.False(form.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Sub FramesCarryTheAddressAndABitPerChannel()
        Using form = Open()
            Connect(form)
            form.CBox_S1.SelectedIndex = 1
            form.Bt_1_1ch.PerformClick()
            form.Bt_1_3ch.PerformClick()
            ' Index 1 selects address 2, and channels 1 and 3 set bits 0 and 2, so the frame is FF
            ' 02 05. The board writes it even though its own address is 1.
            Assert.True(WaitFor(Function() Board.ToString().Contains(": FF 02 05,")))
            ' The same output byte, shown as eight bits and as a decimal.
            Assert.Equal("00000101", form.De1_tx1.Text)
            Assert.Equal("5", form.De1_tx2.Text)
        End Using
    End Sub

    <Fact>
    Sub AlarmPanelIsLimeWhileTheBoardAnswersAndBlinksWithoutAnswers()
        Using form = Open()
            Connect(form)
            ' The board answers FF frames sent to its address 1, so the panel turns lime; at
            ' address 2 nothing answers and the panel alternates between pale red and red.
            Assert.True(WaitFor(Function() form.Pa_A1.BackColor = Color.Lime))
            form.CBox_S1.SelectedIndex = 1
            Assert.True(WaitFor(Function() form.Pa_A1.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)))
            Assert.True(WaitFor(Function() form.Pa_A1.BackColor = Color.Red))
        End Using
    End Sub

    <Fact>
    Sub AddressModeStopsFramesThenChangesAndReadsTheBoardsAddress()
        Using form = Open()
            Connect(form)
            form.Bt_1_1ch.PerformClick()
            Assert.True(WaitFor(Function() Board.ToString().Contains("FF 01 01")))
            form.Bt_M2.PerformClick()
            ' Entering address mode turns channel 1 off.
            Assert.Equal("0", form.Lb_1_1ch.Text)
            Board.GetStringBuilder().Clear()
            ' The condition never holds, so this only pumps messages for 300 ms, during which no
            ' FF frame may be sent.
            WaitFor(Function() False, 300)
            Assert.DoesNotContain("FF", Board.ToString())
            ' Index 2 selects 3. The board takes an EE frame as its new address and answers an EF
            ' frame with its address, so Tx3 showing 3 confirms the write reached it.
            form.CBox_M2.SelectedIndex = 2
            Mouse(form.Bt_M2W, "OnMouseDown")
            Mouse(form.Bt_M2R, "OnMouseDown")
            Assert.True(WaitFor(Function() form.Tx3.Text = "3"))
            form.Bt_M1.PerformClick()
            form.CBox_S1.SelectedIndex = 2
            ' Back in normal mode at address 3, the frame carries 00 because channel 1 was
            ' cleared.
            Assert.True(WaitFor(Function() Board.ToString().Contains("board 3: FF 03 00")))
        End Using
    End Sub

End Class
