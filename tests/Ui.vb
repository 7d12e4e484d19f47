Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 the way a user does, from the test output folder, which holds images/ and program/.
Module Ui

    Private Caption As String

    Function Open() As Form1
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' Form1 reads its images from Application.StartupPath, here the folder of dotnet test's host.
        Dim images = IO.Path.Combine(Application.StartupPath, "images")
        If Not IO.Directory.Exists(images) Then My.Computer.FileSystem.CopyDirectory("images", images)
        Dim form As New Form1()
        ' Closes each message box that the form shows, so that no test waits on one.
        Dim closer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler closer.Tick, AddressOf CloseMessageBox
        AddHandler form.Disposed, Sub() closer.Dispose()
        form.Show()
        Return form
    End Function

    Private Sub CloseMessageBox(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms
            If Not TypeOf box Is Form1 Then
                Caption = box.Text
                box.Close()
                Exit For
            End If
        Next
    End Sub

    ' Pumps the message loop until the condition holds; False when it has not within the time.
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 3000) As Boolean
        Dim watch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(5)
        Loop While watch.ElapsedMilliseconds < milliseconds
        Return False
    End Function

    ' Raises OnMouseDown, OnMouseUp or OnMouseClick on the control, as the mouse does.
    Sub Mouse(ByVal control As Control, ByVal name As String)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ' Runs an action that shows a message box and returns the box's caption.
    Function Answer(ByVal action As Action) As String
        Caption = Nothing
        action()
        Return Caption
    End Function

    ' Picks the first listed port and clicks the power button.
    Sub Connect(ByVal form As Form1)
        Assert.True(WaitFor(Function() form.ListBox1.Items.Count > 0))
        form.ListBox1.SelectedIndex = 0
        Mouse(form.ListBox1, "OnMouseClick")
        form.Bt_COM.PerformClick()
    End Sub

End Module
