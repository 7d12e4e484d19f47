''' <summary>
''' Checks Form1 with no port open: the start state, channel buttons in toggle and momentary mode,
''' all on and all off, and keep on top. Each test opens a fresh form through Open and reads channel
''' state from the labels, whose text is "1" or "0", and from button colours.
''' </summary>
Public Class ChannelTests

    ''' <summary>
    ''' Back colour of a channel button that is off, compared exactly against BackColor.
    ''' </summary>
    Private ReadOnly PaleRed As Color = Color.FromArgb(&HFF, &HD2, &HD2)

    <Fact>
    Sub StartShowsPowerOffAddressesNormalModeProgramFilesAndTopMost()
        Using form = Open()
            ' The top-left pixel of the power button image tells the off image from the on image;
            ' grey means the port is not connected.
            Assert.Equal(Color.FromArgb(&H80, &H80, &H80), CType(form.Bt_COM.Image, Bitmap).GetPixel(0, 0))
            For Each box In {form.CBox_S1, form.CBox_M2}
                ' Both address boxes offer 1 to 10 and start on 1.
                Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"}, box.Items.Cast(Of String)())
                Assert.Equal("1", box.Text)
            Next
            Assert.Equal(Color.Lime, form.Bt_M1.BackColor)
            ' sample.csv must sit in the program folder of the test output for this to hold.
            Assert.Contains("sample.csv", form.Program_List.Items.Cast(Of Object).Select(AddressOf form.Program_List.GetItemText))
            Assert.True(form.ChBox1.Checked)
            Assert.True(form.TopMost)
        End Using
    End Sub

    <Fact>
    Sub ChannelButtonTogglesOnAndOff()
        Using form = Open()
            form.Bt_1_3ch.PerformClick()
            Assert.Equal("1", form.Lb_1_3ch.Text)
            Assert.Equal(Color.Lime, form.Bt_1_3ch.BackColor)
            form.Bt_1_3ch.PerformClick()
            Assert.Equal("0", form.Lb_1_3ch.Text)
            Assert.Equal(PaleRed, form.Bt_1_3ch.BackColor)
        End Using
    End Sub

    <Fact>
    Sub MomentaryClearsChannelsAndHoldsOneOnlyWhileMouseIsDown()
        Using form = Open()
            form.Bt_1_3ch.PerformClick()
            ' Switching to momentary mode clears channel 3, which the click above had turned on.
            form.CheckBox_S1.Checked = True
            Assert.Equal("0", form.Lb_1_3ch.Text)
            ' In momentary mode a click leaves the channel off; only mouse down turns it on, and
            ' mouse up turns it off again.
            form.Bt_1_2ch.PerformClick()
            Assert.Equal("0", form.Lb_1_2ch.Text)
            Mouse(form.Bt_1_2ch, "OnMouseDown")
            Assert.Equal("1", form.Lb_1_2ch.Text)
            Assert.Equal(Color.Lime, form.Bt_1_2ch.BackColor)
            Mouse(form.Bt_1_2ch, "OnMouseUp")
            Assert.Equal("0", form.Lb_1_2ch.Text)
        End Using
    End Sub

    <Fact>
    Sub AllOnAndAllOffWorkInToggleModeOnly()
        Using form = Open()
            Dim channels = {form.Lb_1_1ch, form.Lb_1_2ch, form.Lb_1_3ch, form.Lb_1_4ch, form.Lb_1_5ch, form.Lb_1_6ch, form.Lb_1_7ch, form.Lb_1_8ch}
            Mouse(form.Bt_1_ALLON, "OnMouseDown")
            Assert.All(channels, Sub(channel) Assert.Equal("1", channel.Text))
            Mouse(form.Bt_1_ALLOFF, "OnMouseDown")
            Assert.All(channels, Sub(channel) Assert.Equal("0", channel.Text))
            ' In momentary mode, all on changes nothing, so every channel stays at the 0 that all
            ' off left.
            form.CheckBox_S1.Checked = True
            Mouse(form.Bt_1_ALLON, "OnMouseDown")
            Assert.All(channels, Sub(channel) Assert.Equal("0", channel.Text))
        End Using
    End Sub

    <Fact>
    Sub KeepOnTopFollowsItsCheckBox()
        Using form = Open()
            form.ChBox1.Checked = False
            Assert.False(form.TopMost)
        End Using
    End Sub

End Class
