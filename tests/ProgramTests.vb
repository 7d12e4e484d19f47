''' <summary>
''' Tests the program files listed from the program folder beside the test binaries: refreshing the
''' list, showing a clicked file's rows with a verdict, and running a schedule. Write saves a
''' Shift_JIS file there and records its path, and Dispose deletes the recorded files after each
''' test. Pick selects a name and raises the mouse click the list reacts to.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' A name rewritten in one test is recorded twice; File.Delete does not throw for a file that
    ''' is already gone.
    ''' </summary>
    Private ReadOnly Written As New List(Of String)

    ' Writes a program file into the program folder, as Shift_JIS.
    Private Sub Write(ByVal name As String, ByVal ParamArray rows As String())
        Dim path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "program", name)
        IO.File.WriteAllLines(path, rows, Text.Encoding.GetEncoding("Shift_JIS"))
        Written.Add(path)
    End Sub

    Private Shared Function Names(ByVal form As Form1) As IEnumerable(Of String)
        Return form.Program_List.Items.Cast(Of Object).Select(AddressOf form.Program_List.GetItemText)
    End Function

    ' Clicks a file in the list, as the mouse does.
    Private Shared Sub Pick(ByVal form As Form1, ByVal name As String)
        form.Program_List.SelectedIndex = Names(form).ToList().IndexOf(name)
        Mouse(form.Program_List, "OnMouseClick")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Written.ForEach(AddressOf IO.File.Delete)
    End Sub

    <Fact>
    Sub RefreshListsAFileAddedToTheProgramFolder()
        Using form = Open()
            Write("added.csv", "ch1_on,10:00:00")
            ' The list is not rescanned by itself; only the refresh button picks up the new file.
            Assert.DoesNotContain("added.csv", Names(form))
            form.Bt_re1.PerformClick()
            Assert.Contains("added.csv", Names(form))
        End Using
    End Sub

    <Fact>
    Sub ClickOnAFileListsItsRowsAndTheVerdict()
        Using form = Open()
            Pick(form, "sample.csv")
            Assert.Contains("0001 : ; 【コメント ", form.Tx_Program.Text)
            Assert.Contains("0002 : ch1_on【 09:00:00】", form.Tx_Program.Text)
            Assert.Equal("プログラムOK", form.Tx_PGok.Text)

            ' The first two rows are expected to be marked as errors and the third not.
            Write("bad.csv", "ch9_on,10:00:00", "ch1_on,1:00:00", "ch1_ff,10:00:00")
            form.Bt_re1.PerformClick()
            Pick(form, "bad.csv")
            Dim rows = form.Tx_Program.Lines
            Assert.EndsWith("※記述エラー", rows(1))
            Assert.EndsWith("※記述エラー", rows(2))
            Assert.DoesNotContain("※", rows(3))
            Assert.Equal("プログラムNG", form.Tx_PGok.Text)
            ' A file with an NG verdict cannot be run: the button shows the error box and sw1
            ' stays 0.
            Assert.Equal("エラー", Answer(AddressOf form.Proglam.PerformClick))
            Assert.Equal("0", form.sw1.Text)

            Write("bad.csv", "ch1_on,10:00:00")
            ' Bt_re2 reads the picked file again, so the rewritten content turns the verdict to
            ' OK.
            form.Bt_re2.PerformClick()
            Assert.Equal("プログラムOK", form.Tx_PGok.Text)
        End Using
    End Sub

    <Fact>
    Sub AFileThatCannotBeSplitGivesTheErrorMessage()
        Using form = Open()
            ' A row holding only ";" is expected to make the split fail, so the click shows the
            ' error box.
            Write("unsplit.csv", ";", "ch1_on,10:00:00")
            form.Bt_re1.PerformClick()
            Assert.Equal("エラー", Answer(Sub() Pick(form, "unsplit.csv")))
        End Using
    End Sub

    <Fact>
    Sub ScheduleSwitchesChannelsOnTheClock()
        Using form = Open()
            ' With no file picked, running shows the error box.
            Assert.Equal("エラー", Answer(AddressOf form.Proglam.PerformClick))
            ' The time is two seconds ahead, in the HH:mm:ss form the rows use; the wait below
            ' allows 4000 ms for the clock to reach it.
            Dim time = Now.AddSeconds(2).ToString("HH:mm:ss")
            Write("run.csv", "ch2_on," + time)
            form.Bt_re1.PerformClick()
            Pick(form, "run.csv")
            form.Proglam.PerformClick()
            Assert.Equal(Color.Lime, form.Proglam.BackColor)
            Assert.True(WaitFor(Function() form.Lb_1_2ch.Text = "1", 4000))
            ' Lb_Time shows the time of the row that fired.
            Assert.Equal(time, form.Lb_Time.Text)
            Assert.Equal(Color.Lime, form.Bt_1_2ch.BackColor)
            form.Proglam.PerformClick()
            ' A second click stops the run and puts sw1 back to 0.
            Assert.Equal("0", form.sw1.Text)
        End Using
    End Sub

End Class
