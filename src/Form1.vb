' Drives a device over a serial port: the user picks a port, the form opens it at 9600 baud, and a
' timer then keeps sending an 8-channel on/off byte addressed to the unit chosen in CBox_S1.
' Replies from the device light an alive panel, and the Alarm timer makes that panel blink pink
' and red while no matching reply arrives. A setting mode stops this polling and sends read and
' write frames instead. A schedule loaded from a CSV file in the program folder switches channels
' at given clock times once it has passed validation and been started. Shared state is kept mostly
' as numbers written into label and text box texts and compared through implicit conversion,
' rather than in fields.
Imports System
Imports System.IO
Imports System.IO.Ports
Public Class Form1

    'ポートに接続した後で受信データを表示する画面の作成用delegate
    Public Delegate Sub MyDelegate(ByVal intData As Integer)
    ''' <summary>
    ''' MyDelegate carries one received byte into AddTextHex2 on the UI thread, and MyDelegate2
    ''' takes no arguments and is used to call TXeroor after a receive error.
    ''' </summary>
    Public Delegate Sub MyDelegate2()


    ''' <summary>
    ''' Schedule table filled by ファイル内データ表示 and read by Time_T1_Tick, sized rows by columns. Column
    ''' 0 holds the command (chN_on, chN_ff or ;) and column 1 holds the time as HH:mm:ss.
    ''' </summary>
    Private DSP1(,) As String


    ''' <summary>
    ''' Puts every label-backed flag and counter into its idle state, fills both unit-number combos,
    ''' clears the channels, lists the schedule files and keeps the window on top.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'COM接続待機中
        F_Tx1.Text = 0
        'COM接続数
        Lb_com1.Text = 0
        Lb_com2.Text = 0
        Lb_com3.Text = 0

        ' The power button image is loaded from the images folder under the executable's folder,
        ' so Pow_off.gif and Pow_on.gif must be there when the form loads and when the port is
        ' opened.
        Bt_COM.Image = Image.FromFile(Application.StartupPath + "/images/Pow_off.gif")

        '１CH用

        Bt_1_1ch.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)

        ' Each Lb_1_Nch label holds the bit for channel N as "0" or "1". Denso1 joins these bits
        ' into the data byte it sends.
        Lb_1_1ch.Text = 0
        Lb_1_2ch.Text = 0
        Lb_1_3ch.Text = 0
        Lb_1_4ch.Text = 0
        Lb_1_5ch.Text = 0
        Lb_1_6ch.Text = 0
        Lb_1_7ch.Text = 0
        Lb_1_8ch.Text = 0
        ' Lb_ADD_No is the round-robin poll address (0 to 3) that TxData steps through on each
        ' Tx_T1 tick.
        Lb_ADD_No.Text = 0
        '
        With CBox_S1
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
            .Items.Add("4")
            .Items.Add("5")
            .Items.Add("6")
            .Items.Add("7")
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")

            ' DropDownList stops free typing, so CBox_S1.Text is always one of "1" to "10" and
            ' converts cleanly to the Byte used as the unit number.
            .DropDownStyle = ComboBoxStyle.DropDownList
            .SelectedIndex = 0

        End With

        '
        With CBox_M2
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
            .Items.Add("4")
            .Items.Add("5")
            .Items.Add("6")
            .Items.Add("7")
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")

            .DropDownStyle = ComboBoxStyle.DropDownList
            .SelectedIndex = 0

        End With

        'checkbox
        Lb_CKS1.Text = 0
        '動作モード 通常:0 設定:1
        Lb_Mood.Text = 0
        ' Lime marks the active mode button. Mode 0 (normal) is the only mode in which Tx_T1_Tick
        ' polls the device.
        Bt_M1.BackColor = Color.Lime
        Bt_M2.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)

        Bt_M2R.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        Bt_M2W.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        Bt_1_ALLON.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        Bt_1_ALLOFF.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)

        ' Starts with all eight channels off, so the first data byte sent is 0.
        CLR_S1()

        ' Pink means no reply has matched yet. Only AddTextHex2 turns the panel lime, and only
        ' Alarm_Tick turns it back to pink or red.
        Pa_A1.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)


        
        Lb_P1_C.Text = 0
        Lb_P1_F.Text = 0

        ' Reads the file list from the program folder. The folder must exist, because GetFiles
        ' throws otherwise and nothing here catches it.
        Call プログラムファイル表示()

        ' A value of 1 makes the first Time_T1 tick copy the current time into Lb_time_b, so that
        ' tick never runs schedule entries.
        Lb_time_cnt1.Text = 1

        ' sw1 is the run flag for the schedule: 0 means stopped, and 1 is only set by the Proglam
        ' button after validation.
        sw1.Text = 0

        ' Setting Checked may also raise ChBox1_CheckedChanged. The next line sets TopMost either
        ' way.
        ChBox1.Checked = True

        Me.TopMost = True


    End Sub


    ''' <summary>
    ''' Polls the system for serial port names and rebuilds ListBox1, but only when the number of
    ''' ports differs from the count stored on the previous tick.
    ''' </summary>
    Private Sub Com_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_T1.Tick
        ' The upper bound of 30 gives 31 slots, one for each port name found.
        Dim Com_names(30) As String
        Dim Cx1, Cx2, Cx3 As Integer

        Cx2 = 0

        ' Lb_com1 still holds the count from the previous tick. Form1_Load starts it at 0, so the
        ' first tick that finds any port fills the list.
        Cx3 = Lb_com1.Text

        For Each p_name As String In My.Computer.Ports.SerialPortNames
            ' Lb_com2 is only used as a holding place for each name, so after the loop it shows
            ' the last port found.
            Lb_com2.Text = p_name
            Com_names(Cx2) = Lb_com2.Text
            Cx2 = Cx2 + 1

        Next

        Lb_com1.Text = Cx2

        'COM数と格納データ数を比較
        If Cx3 = Cx2 Then
            ' Only the count is compared. If one port is swapped for another and the total stays
            ' the same, the list keeps the old names.
            Exit Sub
        End If


        'COM数が０の場合
        If Cx2 = 0 Then
            ListBox1.Items.Clear()
            Exit Sub
        End If


        ' Clearing the list also drops any selection, so Bt_COM_Click reports no target until the
        ' user clicks a port again.
        ListBox1.Items.Clear()

        For Cx1 = 0 To Cx2 - 1
            ListBox1.Items.Add(Com_names(Cx1))
        Next


    End Sub

    ''' <summary>
    ''' Copies the clicked entry into Lb_com3, which Bt_COM_Click uses as the port name. A selection
    ''' changed with the keyboard leaves Lb_com3 unchanged.
    ''' </summary>
    Private Sub ListBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        Lb_com3.Text = ListBox1.Text


    End Sub

    ''' <summary>
    ''' Acts as a toggle. On a closed port it sets up and opens the port. On an open port it only
    ''' clears F_Tx1, and Tx_T1_Tick then closes the port on its next tick.
    ''' </summary>
    Private Sub Bt_COM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_COM.Click


        '未選択なら
        If ListBox1.SelectedIndex = -1 Then
            ' SelectedIndex is checked here, but the port name itself comes from Lb_com3, which
            ' was filled by the last mouse click.
            MsgBox("接続先がありません", , "COMポートエラー")
            Exit Sub
        End If

        ' Only the port name, baud rate and parity are set here. The other port settings keep
        ' whatever values the SerialPort1 component already has.
        If SerialPort1.IsOpen = False Then
            'Port番号の設定
            SerialPort1.PortName = Lb_com3.Text
            'ボーレートの設定
            SerialPort1.BaudRate = 9600
            'パリティビットの設定
            SerialPort1.Parity = Ports.Parity.None

            Try
                ' F_Tx1 = 1 is the connection flag that lets Tx_T1_Tick start polling. It is set
                ' before Open, and the catch below does not reset it.
                F_Tx1.Text = 1
                SerialPort1.Open()
                Bt_COM.Image = Image.FromFile(Application.StartupPath + "/images/Pow_on.gif")
                Tx_Com1.Text = Lb_com3.Text + " で通信中"

            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
                Bt_COM.Image = Image.FromFile(Application.StartupPath + "/images/Pow_off.gif")

            End Try
        Else
            If SerialPort1.IsOpen = True Then
                ' Closing is left to Tx_T1_Tick: once this flag is 0, that tick swaps the image,
                ' closes the port and clears the status text.
                F_Tx1.Text = 0
            End If

        End If

    End Sub

    '音センサーからの受信処理（バックグラウンドで受信イベント）
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' SerialPort raises DataReceived on a worker thread, so the bytes read here are handed to
        ' the UI thread one at a time before any control is touched.
        Dim availableBytes As Integer
        Dim DData As Integer

        Dim d1 As New MyDelegate(AddressOf AddTextHex2)

        ' 受信バッファのバイト数を取得
        availableBytes = SerialPort1.BytesToRead

        ' 受信バッファ読み込み用のバッファを実行時に確保(実行時の)
        Dim buf(availableBytes - 1) As Byte

        ' When BytesToRead is 0, buf has no elements, so Read asks for 0 bytes and the loop below
        ' does not run.
        Try
            ' 受信バッファの読み込み
            SerialPort1.Read(buf, 0, availableBytes)

            ' 1バイトずつbufの内容を文字列へ数値変換
            For DData = 0 To buf.Length - 1
                ' Invoke blocks until AddTextHex2 has finished on the UI thread, so the bytes are
                ' handled in the order they arrived.
                Me.Invoke(d1, buf(DData))
            Next
        Catch ex As Exception
            ' Any read or invoke error is passed to TXeroor on the UI thread, and the rest of this
            ' batch of bytes is dropped.
            Dim d2 As New MyDelegate2(AddressOf TXeroor)
            Me.Invoke(d2)

        End Try
    End Sub
    ''' <summary>
    ''' Target of MyDelegate2 after a receive error. Its body does nothing, so such errors leave no
    ''' visible trace.
    ''' </summary>
    Public Sub TXeroor()


    End Sub

    ' 受信時のデリゲート用メソッド(受信データ表示用にテキストボックスへ反映)
    Private Sub AddTextHex2(ByVal ivalue As Integer)
        ' Handles one received byte on the UI thread. It shows the byte in setting mode, then
        ' checks it against the unit polled last.
        Dim Bt_decb As Byte
        Dim bb1 As Byte
        Dim cb1 As Byte


        Bt_decb = ivalue

        ' In setting mode (Lb_Mood = 1) every received byte is shown in Tx3, so a reply to a read
        ' or write frame becomes visible there.
        If Lb_Mood.Text = 1 Then
            Tx3.Text = Bt_decb
        End If


        ' Lb_ADD_No2 is the address most recently polled by TxData. Only address 0 is ever polled,
        ' so only the first branch does anything.
        cb1 = Lb_ADD_No2.Text
        If cb1 = 0 Then
            bb1 = CBox_S1.Text

            ' A reply equal to the selected unit number, for example byte 3 with CBox_S1 on "3",
            ' turns the panel lime and resets Alarm_Tick's counter, which holds off the blinking.
            If (bb1 = Bt_decb) Then
                Pa_A1.BackColor = Color.Lime
                Lb_P1_C.Text = 0
            End If
        ElseIf cb1 = 1 Then
            ' For addresses 1 to 3 the byte is ignored.
            Exit Sub

        ElseIf cb1 = 2 Then
            Exit Sub
        ElseIf cb1 = 3 Then


        End If

    End Sub
    '


    Private Sub Tx_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tx_T1.Tick


        ' Runs the port shutdown while the connection flag is 0 and the polling while it is 1.
        ' Close and clearing the status text happen on every tick while the flag stays 0.
        If (F_Tx1.Text = 0) Then
            ' The image only changes back while the port is still open, so it is swapped once,
            ' just before the close below.
            If SerialPort1.IsOpen Then Bt_COM.Image = Image.FromFile(Application.StartupPath + "/images/Pow_off.gif")
            Try
                SerialPort1.Close()
                Tx_Com1.Text = ""

            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try

        End If


        ' Polling stops in setting mode, so the read and write frames sent by Bt_M2R and Bt_M2W
        ' are not mixed with channel frames.
        If (F_Tx1.Text = 1) Then
            If (Lb_Mood.Text = 0) Then

                Call TxData()

            End If


        End If

    End Sub

    ''' <summary>
    ''' Steps a 0 to 3 address counter once per tick and sends a channel frame only when the address
    ''' is 0, so a frame goes out on every fourth Tx_T1 tick.
    ''' </summary>
    Private Sub TxData()
        Dim a1 As Byte
        a1 = Lb_ADD_No.Text

        ' Lb_ADD_No2 records this address before Denso1 sends, so AddTextHex2 can tell which unit
        ' a reply belongs to.
        If (a1 = 0) Then
            Lb_ADD_No2.Text = a1

            Call Denso1()

        ElseIf (a1 = 1) Then

        ElseIf (a1 = 2) Then

        ElseIf (a1 = 3) Then


        End If

        ' The address wraps to 0 after 3: 0→1→2→3→0. Addresses 1 to 3 are empty slots that only
        ' spend a tick each.
        a1 = a1 + 1

        If a1 = 4 Then
            a1 = 0
        End If

        Lb_ADD_No.Text = a1

    End Sub

    ''' <summary>
    ''' Builds and sends the 3-byte channel frame: header &amp;HFF, the unit number, and one data
    ''' byte holding all eight channel bits.
    ''' </summary>
    Private Sub Denso1()
        Dim lb1 As String
        Dim H_data1 As Byte
        Dim L_data1 As Byte
        Dim DN1 As Byte
        Dim aa1, ab1, ac1, ad1, ae1, af1, ag1, ah1 As Byte
        '
        H_data1 = &HFF

        ' The unit number comes from CBox_S1, so changing the combo redirects the next frame to
        ' another unit.
        DN1 = CBox_S1.Text

        aa1 = Lb_1_1ch.Text
        ab1 = Lb_1_2ch.Text
        ac1 = Lb_1_3ch.Text
        ad1 = Lb_1_4ch.Text
        ae1 = Lb_1_5ch.Text
        af1 = Lb_1_6ch.Text
        ag1 = Lb_1_7ch.Text
        ah1 = Lb_1_8ch.Text


        ' Channel 8 comes first, so it is the high bit. For example, channels 1 and 3 on gives
        ' "00000101".
        lb1 = ah1 & ag1 & af1 & ae1 & ad1 & ac1 & ab1 & aa1

        De1_tx1.Text = lb1

        ' The binary string is parsed in base 2. "00000101" gives 5, and "11111111" gives 255, the
        ' largest value, which still fits in the Byte.
        L_data1 = Convert.ToUInt32(lb1, 2)

        De1_tx2.Text = L_data1

        ' Parity is set again before each write. Any write error is swallowed, so a failed frame
        ' is only retried by the next poll.
        If (SerialPort1.IsOpen = True) Then
            Try
                SerialPort1.Parity = Ports.Parity.None
                ' データの送信(byte[])
                Dim data1 As Byte() = New Byte(2) {H_data1, DN1, L_data1}
                SerialPort1.Write(data1, 0, data1.Length)

            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' In toggle mode (CheckBox_S1 unchecked) each click flips channel 1, which is bit 0 (value 1)
    ''' of the data byte. Lime means on and pink means off. The change is sent with the next frame
    ''' from Denso1.
    ''' </summary>
    Private Sub Bt_1_1ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_1ch.Click
        Dim XX1 As String
        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_1ch.Text

            If XX1 = 0 Then
                Bt_1_1ch.BackColor = Color.Lime
                Lb_1_1ch.Text = 1
            Else
                Bt_1_1ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_1ch.Text = 0
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' In momentary mode (CheckBox_S1 checked) channel 1 is on only while the button is held.
    ''' MouseDown turns it on, MouseUp turns it off, and the Click handler above does nothing.
    ''' </summary>
    Private Sub Bt_1_1ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_1ch.MouseDown

        If CheckBox_S1.Checked = True Then
            Bt_1_1ch.BackColor = Color.Lime
            Lb_1_1ch.Text = 1
        End If

    End Sub

    ''' <summary>
    ''' Releasing the button sets channel 1 back to 0. If no frame was sent while it was held, the
    ''' device never sees it on.
    ''' </summary>
    Private Sub Bt_1_1ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_1ch.MouseUp
        
        If CheckBox_S1.Checked = True Then
            Bt_1_1ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_1ch.Text = 0
        End If
        
    End Sub

    ''' <summary>
    ''' Toggle for channel 2, which is bit 1 (value 2) of the data byte. It follows the same mode
    ''' rules as channel 1.
    ''' </summary>
    Private Sub Bt_1_2ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_2ch.Click
        Dim XX1 As String
        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_2ch.Text
            If XX1 = 0 Then
                Bt_1_2ch.BackColor = Color.Lime
                Lb_1_2ch.Text = 1
            Else
                Bt_1_2ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_2ch.Text = 0
            End If
        End If
        
    End Sub

    ''' <summary>
    ''' Momentary press for channel 2, active only while CheckBox_S1 is checked.
    ''' </summary>
    Private Sub Bt_1_2ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_2ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_2ch.BackColor = Color.Lime
            Lb_1_2ch.Text = 1
        End If
       
    End Sub

    Private Sub Bt_1_2ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_2ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_2ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_2ch.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Toggle for channel 3, which is bit 2 (value 4).
    ''' </summary>
    Private Sub Bt_1_3ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_3ch.Click
        Dim XX1 As String
        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_3ch.Text
            If XX1 = 0 Then
                Bt_1_3ch.BackColor = Color.Lime
                Lb_1_3ch.Text = 1
            Else
                Bt_1_3ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_3ch.Text = 0
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' Momentary press for channel 3.
    ''' </summary>
    Private Sub Bt_1_3ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_3ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_3ch.BackColor = Color.Lime
            Lb_1_3ch.Text = 1
        End If

    End Sub

    Private Sub Bt_1_3ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_3ch.MouseUp

        If CheckBox_S1.Checked = True Then
            Bt_1_3ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_3ch.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Toggle for channel 4, which is bit 3 (value 8).
    ''' </summary>
    Private Sub Bt_1_4ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_4ch.Click
        Dim XX1 As String

        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_4ch.Text
            If XX1 = 0 Then
                Bt_1_4ch.BackColor = Color.Lime
                Lb_1_4ch.Text = 1
            Else
                Bt_1_4ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_4ch.Text = 0
            End If
        End If
      
    End Sub

    ''' <summary>
    ''' Momentary press for channel 4.
    ''' </summary>
    Private Sub Bt_1_4ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_4ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_4ch.BackColor = Color.Lime
            Lb_1_4ch.Text = 1
        End If
     
    End Sub

    Private Sub Bt_1_4ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_4ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_4ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_4ch.Text = 0
        End If
     
    End Sub

    ''' <summary>
    ''' Toggle for channel 5, which is bit 4 (value 16).
    ''' </summary>
    Private Sub Bt_1_5ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_5ch.Click
        Dim XX1 As String

        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_5ch.Text
            If XX1 = 0 Then
                Bt_1_5ch.BackColor = Color.Lime
                Lb_1_5ch.Text = 1
            Else
                Bt_1_5ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_5ch.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Momentary press for channel 5.
    ''' </summary>
    Private Sub Bt_1_5ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_5ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_5ch.BackColor = Color.Lime
            Lb_1_5ch.Text = 1
        End If
     
    End Sub

    Private Sub Bt_1_5ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_5ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_5ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_5ch.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Toggle for channel 6, which is bit 5 (value 32).
    ''' </summary>
    Private Sub Bt_1_6ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_6ch.Click
        Dim XX1 As String

        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_6ch.Text
            If XX1 = 0 Then
                Bt_1_6ch.BackColor = Color.Lime
                Lb_1_6ch.Text = 1
            Else
                Bt_1_6ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_6ch.Text = 0
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' Momentary press for channel 6.
    ''' </summary>
    Private Sub Bt_1_6ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_6ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_6ch.BackColor = Color.Lime
            Lb_1_6ch.Text = 1
        End If
       
    End Sub


    Private Sub Bt_1_6ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_6ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_6ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_6ch.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Toggle for channel 7, which is bit 6 (value 64).
    ''' </summary>
    Private Sub Bt_1_7ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_7ch.Click
        Dim XX1 As String

        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_7ch.Text
            If XX1 = 0 Then
                Bt_1_7ch.BackColor = Color.Lime
                Lb_1_7ch.Text = 1
            Else
                Bt_1_7ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_7ch.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Momentary press for channel 7.
    ''' </summary>
    Private Sub Bt_1_7ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_7ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_7ch.BackColor = Color.Lime
            Lb_1_7ch.Text = 1
        End If
       
    End Sub

    Private Sub Bt_1_7ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_7ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_7ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_7ch.Text = 0
        End If
       
    End Sub

    ''' <summary>
    ''' Toggle for channel 8, which is the high bit 7 (value 128). Channel 8 alone on gives a data
    ''' byte of 128.
    ''' </summary>
    Private Sub Bt_1_8ch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_1_8ch.Click
        Dim XX1 As String

        If CheckBox_S1.Checked = False Then
            XX1 = Lb_1_8ch.Text
            If XX1 = 0 Then
                Bt_1_8ch.BackColor = Color.Lime
                Lb_1_8ch.Text = 1
            Else
                Bt_1_8ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_1_8ch.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Momentary press for channel 8.
    ''' </summary>
    Private Sub Bt_1_8ch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_8ch.MouseDown
        If CheckBox_S1.Checked = True Then
            Bt_1_8ch.BackColor = Color.Lime
            Lb_1_8ch.Text = 1
        End If
       
    End Sub

    Private Sub Bt_1_8ch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_8ch.MouseUp
        If CheckBox_S1.Checked = True Then
            Bt_1_8ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
            Lb_1_8ch.Text = 0
        End If

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns to normal mode, so Tx_T1_Tick resumes polling with whatever channel bits are
    ''' currently set.
    ''' </summary>
    Private Sub Bt_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_M1.Click

        Bt_M1.BackColor = Color.Lime
        Lb_Mood.Text = 0
        Bt_M2.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)


    End Sub

    ''' <summary>
    ''' Enters setting mode. It clears all channels and stops the schedule (sw1 = 0), so neither can
    ''' change outputs while read and write frames are being sent.
    ''' </summary>
    Private Sub Bt_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_M2.Click

        CLR_S1()

        Bt_M2.BackColor = Color.Lime
        Lb_Mood.Text = 1
        Bt_M1.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        sw1.Text = 0
        Proglam.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)

    End Sub

    ''' <summary>
    ''' In setting mode, a press sends the 2-byte read frame &amp;HEF, 0. The reply shows up in Tx3
    ''' through AddTextHex2.
    ''' </summary>
    Private Sub Bt_M2R_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_M2R.MouseDown
        Dim H_data, DN1 As Byte

        If (Lb_Mood.Text = 1) Then
            Bt_M2R.BackColor = Color.Lime

            DN1 = 0

            ' &HEF marks a read frame, and its second byte is always 0. Write errors are ignored
            ' here, unlike in Bt_M2W_MouseDown.
            H_data = &HEF

            If (SerialPort1.IsOpen = True) Then
                Try
                    SerialPort1.Parity = Ports.Parity.None
                    ' データの送信(byte[])
                    Dim data1 As Byte() = New Byte(1) {H_data, DN1}
                    SerialPort1.Write(data1, 0, data1.Length)

                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' The highlight is cleared on release in any mode. In normal mode it had not been set.
    ''' </summary>
    Private Sub Bt_M2R_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_M2R.MouseUp

        Bt_M2R.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)

    End Sub

    ''' <summary>
    ''' In setting mode, a press sends the 2-byte write frame &amp;HEE followed by the number chosen
    ''' in CBox_M2 (1 to 10). Any write error is shown in a message box.
    ''' </summary>
    Private Sub Bt_M2W_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_M2W.MouseDown
        Dim H_data1, DN1 As Byte

        If (Lb_Mood.Text = 1) Then
            Bt_M2W.BackColor = Color.Lime

            ' The DropDownList style keeps this text between "1" and "10", so the Byte conversion
            ' gets a value from 1 to 10.
            DN1 = CBox_M2.Text


            H_data1 = &HEE

            If (SerialPort1.IsOpen = True) Then
                Try
                    SerialPort1.Parity = Ports.Parity.None
                    ' データの送信(byte[])
                    Dim data1 As Byte() = New Byte(1) {H_data1, DN1}
                    SerialPort1.Write(data1, 0, data1.Length)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "エラー")
                End Try
            End If
        End If


    End Sub

    Private Sub Bt_M2W_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_M2W.MouseUp
        Bt_M2W.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
    End Sub

    ''' <summary>
    ''' Lb_CKS1 mirrors the checkbox as 0 or 1. Switching to momentary mode clears all channels, so
    ''' no channel left on by toggle mode stays latched.
    ''' </summary>
    Private Sub CheckBox_S1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_S1.CheckedChanged
        If CheckBox_S1.Checked = True Then
            Lb_CKS1.Text = 1
            CLR_S1()
        Else
            Lb_CKS1.Text = 0

        End If
    End Sub

    ''' <summary>
    ''' Turns all eight channels off, both the colors and the bits. The next Denso1 frame then
    ''' carries data byte 0.
    ''' </summary>
    Private Sub CLR_S1()
        Bt_1_1ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_1ch.Text = 0
        Bt_1_2ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_2ch.Text = 0
        Bt_1_3ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_3ch.Text = 0
        Bt_1_4ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_4ch.Text = 0

        Bt_1_5ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_5ch.Text = 0
        Bt_1_6ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_6ch.Text = 0
        Bt_1_7ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_7ch.Text = 0
        Bt_1_8ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
        Lb_1_8ch.Text = 0
    End Sub

    ''' <summary>
    ''' Turns all eight channels on. The next Denso1 frame then carries data byte 255.
    ''' </summary>
    Private Sub SET_S1()
        Bt_1_1ch.BackColor = Color.Lime
        Lb_1_1ch.Text = 1
        Bt_1_2ch.BackColor = Color.Lime
        Lb_1_2ch.Text = 1
        Bt_1_3ch.BackColor = Color.Lime
        Lb_1_3ch.Text = 1
        Bt_1_4ch.BackColor = Color.Lime
        Lb_1_4ch.Text = 1

        Bt_1_5ch.BackColor = Color.Lime
        Lb_1_5ch.Text = 1
        Bt_1_6ch.BackColor = Color.Lime
        Lb_1_6ch.Text = 1
        Bt_1_7ch.BackColor = Color.Lime
        Lb_1_7ch.Text = 1
        Bt_1_8ch.BackColor = Color.Lime
        Lb_1_8ch.Text = 1
    End Sub

    ''' <summary>
    ''' All-on works only in toggle mode, because in momentary mode the channels must follow the
    ''' held buttons.
    ''' </summary>
    Private Sub Bt_1_ALLON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_ALLON.MouseDown
        If CheckBox_S1.Checked = False Then
            Bt_1_ALLON.BackColor = Color.Lime
            Call SET_S1()

        End If
    End Sub

    Private Sub Bt_1_ALLON_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_ALLON.MouseUp
        If CheckBox_S1.Checked = False Then
            Bt_1_ALLON.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        End If
    End Sub

    ''' <summary>
    ''' All-off, also limited to toggle mode.
    ''' </summary>
    Private Sub Bt_1_ALLOFF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_ALLOFF.MouseDown
        If CheckBox_S1.Checked = False Then
            Bt_1_ALLOFF.BackColor = Color.Lime
            Call CLR_S1()

        End If

    End Sub

    Private Sub Bt_1_ALLOFF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_1_ALLOFF.MouseUp
        If CheckBox_S1.Checked = False Then
            Bt_1_ALLOFF.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)
        End If
    End Sub

    ''' <summary>
    ''' Watchdog for the unit's replies. Each tick adds 1 to Lb_P1_C, which AddTextHex2 resets to 0
    ''' whenever a matching reply arrives.
    ''' </summary>
    Private Sub Alarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alarm.Tick
        Dim BT1 As Byte

        BT1 = Lb_P1_C.Text

        BT1 = BT1 + 1

        Lb_P1_C.Text = BT1

        ' When the counter reaches 7 with no reply, the panel switches between pink and red and
        ' the counter starts again. Replies that keep stopping the count short of 7 keep the panel
        ' lime.
        If Lb_P1_C.Text = 7 Then
            If Lb_P1_F.Text = 0 Then
                Pa_A1.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                Lb_P1_F.Text = 1
            Else
                Pa_A1.BackColor = Color.Red
                Lb_P1_F.Text = 0
            End If
            Lb_P1_C.Text = 0
        End If

    End Sub

    'プログラムファイル一覧の表示
    Private Sub プログラムファイル表示()
        ' Each call rebuilds the list, so files added or removed in the folder show up after
        ' Bt_re1 is pressed.
        Program_List.Items.Clear()
        ' A relative path, so it is resolved against the current working directory, not the
        ' executable's folder.
        Dim di As New DirectoryInfo("program")
        Program_List.Items.AddRange(di.GetFiles())

    End Sub

    'プログラムファイル一覧クリック時
    Private Sub Program_List_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Program_List.MouseClick
        ' Picks a schedule file, copies its name into Program_Name, and parses and validates it at
        ' once.
        Dim Ex_PN As Integer
        Dim Ex_PN2 As String

        ' While AutoStartF is 1 the current schedule cannot be replaced.
        If AutoStartF.Text = 1 Then
            MsgBox("プログラム制御を停止して下さい", , "エラー")
            Exit Sub
        End If

        Ex_PN = Program_List.SelectedIndex

        If Ex_PN = -1 Then
            Exit Sub
        End If

        ' The list text is later joined to "program\" by ファイル内データ表示 to open the file.
        Ex_PN2 = Program_List.Text

        Program_Name.Text = Ex_PN2

        ファイル内データ表示()

    End Sub

    ''' <summary>
    ''' Shows the clock and, once per new second, runs every schedule row whose time equals the
    ''' current HH:mm:ss while sw1 is 1.
    ''' </summary>
    Private Sub Time_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time_T1.Tick



        Lb_Time.Text = Now.ToString("HH:mm:ss")

        Lb_time_a.Text = Lb_Time.Text

        ' On the first tick only, Lb_time_b is seeded with the current time, so the comparison
        ' below skips that tick.
        If Lb_time_cnt1.Text = 1 Then
            Lb_time_b.Text = Lb_time_a.Text
            Lb_time_cnt1.Text = 0

        End If


        Dim time_ax As String = Lb_time_a.Text
        Dim time_bx As String = Lb_time_b.Text

        ' Lb_time_b holds the last second already handled. Faster ticks inside the same second
        ' exit here, so each row fires at most once per second.
        If time_ax = time_bx Then Exit Sub

        time_bx = time_ax

        Lb_time_b.Text = time_bx


        If sw1.Text = 1 Then

            ' Pro_a is the row count set by ファイル内データ表示. For 3 rows the loop visits DSP1 rows 0 to
            ' 2.
            Dim a As Integer = CInt(Pro_a.Text)

            a = a - 1

            Dim Ex1 As Integer

            For Ex1 = 0 To a

                ' Only an exact string match fires a row. Comment rows had their time blanked
                ' during loading, so they never match.
                If DSP1(Ex1, 1) = time_ax Then

                    ' The matched command sets the channel color and bit just as a manual toggle
                    ' would. Rows with the same time run in file order, so for one channel the
                    ' last such row wins.
                    If DSP1(Ex1, 0) = "ch1_on" Then
                        '
                        Bt_1_1ch.BackColor = Color.Lime
                        Lb_1_1ch.Text = 1
                        '
                    ElseIf DSP1(Ex1, 0) = "ch1_ff" Then
                        '
                        Bt_1_1ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_1ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch2_on" Then
                        '
                        Bt_1_2ch.BackColor = Color.Lime
                        Lb_1_2ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch2_ff" Then
                        '
                        Bt_1_2ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_2ch.Text = 0
                    ElseIf DSP1(Ex1, 0) = "ch3_on" Then
                        '
                        Bt_1_3ch.BackColor = Color.Lime
                        Lb_1_3ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch3_ff" Then
                        '
                        Bt_1_3ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_3ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch4_on" Then
                        '
                        Bt_1_4ch.BackColor = Color.Lime
                        Lb_1_4ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch4_ff" Then
                        '
                        Bt_1_4ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_4ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch5_on" Then
                        '
                        Bt_1_5ch.BackColor = Color.Lime
                        Lb_1_5ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch5_ff" Then
                        '
                        Bt_1_5ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_5ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch6_on" Then
                        '
                        Bt_1_6ch.BackColor = Color.Lime
                        Lb_1_6ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch6_ff" Then
                        '
                        Bt_1_6ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_6ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch7_on" Then
                        '
                        Bt_1_7ch.BackColor = Color.Lime
                        Lb_1_7ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch7_ff" Then
                        '
                        Bt_1_7ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_7ch.Text = 0

                    ElseIf DSP1(Ex1, 0) = "ch8_on" Then
                        '
                        Bt_1_8ch.BackColor = Color.Lime
                        Lb_1_8ch.Text = 1

                    ElseIf DSP1(Ex1, 0) = "ch8_ff" Then
                        '
                        Bt_1_8ch.BackColor = Color.FromArgb(&HFF, &HD2, &HD2)
                        Lb_1_8ch.Text = 0

                    End If

                End If

            Next

        End If

    End Sub


    ''' <summary>
    ''' Reads the selected CSV file twice: once to size DSP1 and once to fill it. It then writes a
    ''' numbered listing into Tx_Program and sets Au_ok to 1 if any row is invalid.
    ''' </summary>
    Private Sub ファイル内データ表示()
        Dim PrNo, x2, ANX As Integer
        Dim PN, lline As String

        Try

            'ファイル内データのキャスト数を配列指定
            PN = Program_Name.Text
            ' The file is opened from the program folder and read as Shift_JIS text split at
            ' commas.
            lline = "program\" + PN
            'ファイル内データのキャスト数(行数と列数) 
            Dim MyParser As New Microsoft.VisualBasic.FileIO.TextFieldParser(lline, System.Text.Encoding.GetEncoding("Shift_JIS"))
            MyParser.SetDelimiters(",")

            ANX = 0 : PrNo = 0
            ' First pass: counts the rows in ANX. PrNo is overwritten on every row, so it ends up
            ' as the field count of the last row.
            Do Until MyParser.EndOfData
                Dim currentRow() As String = MyParser.ReadFields()
                PrNo = currentRow.Length
                ANX += 1
            Loop
            MyParser.Close()

            'ファイル内データの総数
            Pro_a.Text = ANX
            Pro_b.Text = PrNo
            'ファイル内データの総数
            ANX = ANX - 1
            PrNo = PrNo - 1

            '可変配列
            ReDim DSP1(ANX, PrNo)

            'ファイル内データの読み込み
            x2 = 0
            Using MyParser2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(lline, System.Text.Encoding.GetEncoding("Shift_JIS"))
                MyParser2.SetDelimiters(",")

                Do Until MyParser2.EndOfData
                    Dim currentRow() As String = MyParser2.ReadFields()

                    ' Copies as many fields as the last row had. Extra fields in longer rows are
                    ' dropped. A shorter row throws, which ends in the outer catch.
                    For ColNo As Integer = 0 To PrNo
                        DSP1(x2, ColNo) = currentRow(ColNo)
                    Next

                    x2 = x2 + 1
                Loop
            End Using

            'プログラムデータ表示欄クリア
            Tx_Program.Text = ""
            'ファイル名表示
            Tx_Program.AppendText("ﾌｧｲﾙ : " + Program_Name.Text)


            '↓プログラムデータの表示チェックと表示

            Dim X2g, RowNo As Integer
            Dim BT1, BT2, BT3, BT4 As String

            Tx_Program.AppendText(System.Environment.NewLine)

            'ノーマル判定 Au_okは0=NO ERR / 1 = ERR
            Au_ok.Text = 0


            ' X2g is the one-based line number shown in the listing.
            X2g = 1


            For RowNo = 0 To ANX

                BT2 = X2g
                ' Pads the line number to four digits, so row 1 is shown as 0001.
                BT2 = BT2.PadLeft(4, "0")

                BT1 = ""

                Try

                    BT3 = ""
                    BT4 = ""
                    ' Each channel command needs a time field of exactly 8 characters, the length
                    ' of HH:mm:ss. Only the length is checked, not the digits.
                    If DSP1(RowNo, 0) = "ch1_on" Then

                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If


                    ElseIf DSP1(RowNo, 0) = "ch1_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch2_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch2_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If

                    ElseIf DSP1(RowNo, 0) = "ch3_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch3_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch4_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch4_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch5_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch5_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch6_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch6_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch7_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch7_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch8_on" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = "ch8_ff" Then
                        PrNo = DSP1(RowNo, 1).Length

                        If PrNo = 8 Then
                            BT3 = ""
                        Else
                            BT1 = "※記述エラー"
                            Au_ok.Text = 1
                        End If
                    ElseIf DSP1(RowNo, 0) = ";" Then
                        ' A row whose first field is ";" is a comment. Its time field is blanked
                        ' so Time_T1_Tick can never match it.
                        BT3 = "コメント"
                        DSP1(RowNo, 1) = ""
                    Else
                        ' Any other command marks the row as an error and the whole program as NG.
                        BT1 = "※記述エラー"
                        Au_ok.Text = 1
                    End If


                    BT4 = DSP1(RowNo, 0)
                    ' Padding to 2 only affects one-character commands, so ";" becomes "; ".
                    BT4 = BT4.PadRight(2, " ")

                    Tx_Program.AppendText(BT2 + " : " + BT4 + "【" + BT3 + " " + DSP1(RowNo, 1) + "】　" + BT1)
                    Tx_Program.AppendText(System.Environment.NewLine)

                    X2g = X2g + 1

                Catch ex As Exception

                    ' A row with no second field throws when column 1 is read. That row is listed
                    ' as a comma separation error, and the remaining rows are still checked.
                    Tx_Program.AppendText(BT2 + " : " + "※ ,(ｶﾝﾏ) 区切ｴﾗｰ")
                    Tx_Program.AppendText(System.Environment.NewLine)
                    Au_ok.Text = 1

                    X2g = X2g + 1
                End Try
            Next

            ' Au_ok stays 0 only if every row passed, and the Proglam handler refuses to start
            ' unless it is 0.
            If Au_ok.Text = 0 Then
                Tx_PGok.ForeColor = Color.Blue
                Tx_PGok.Text = "プログラムOK"
            Else
                Tx_PGok.ForeColor = Color.Red
                Tx_PGok.Text = "プログラムNG"

            End If


        Catch ex As Exception
            ' Reached when the file cannot be opened or a row is shorter than the last row. Au_ok
            ' = 1 then blocks the schedule from starting.
            MsgBox("記述エラーにより読込不可(分割(ｶﾝﾏ)不良)", , "エラー")
            Au_ok.Text = 1

        End Try

    End Sub

    ''' <summary>
    ''' Starts or stops the schedule by toggling sw1. Starting needs a loaded file with at least one
    ''' row and no validation errors.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Proglam.Click

        ' Pro_a is the row count written by ファイル内データ表示.
        If Pro_a.Text = 0 Then
            MsgBox("実行するプログラムがありません", , "エラー")
            Exit Sub
        End If

        ' Au_ok = 1 is left by any failed row check or read failure.
        If Au_ok.Text = 1 Then
            MsgBox("プログラムのエラー箇所を修正して下さい", , "エラー")
            Exit Sub
        End If

        ' Bt_M2_Click also sets sw1 back to 0, so entering setting mode stops the schedule.
        If sw1.Text = 0 Then
            sw1.Text = 1
            Proglam.BackColor = Color.Lime
            '
        ElseIf sw1.Text = 1 Then
            sw1.Text = 0
            Proglam.BackColor = Color.FromArgb(&HFA, &HFA, &HFA)

        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the file list from the program folder.
    ''' </summary>
    Private Sub Bt_re1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_re1.Click
        'プログラムデータ更新
        プログラムファイル表示()

    End Sub

    ''' <summary>
    ''' Re-reads and re-validates the file named in Program_Name, so edits made on disk are picked
    ''' up without choosing the file again.
    ''' </summary>
    Private Sub Bt_re2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_re2.Click
        ファイル内データ表示()
    End Sub

    ''' <summary>
    ''' Keeps the window above other windows while ChBox1 is checked.
    ''' </summary>
    Private Sub ChBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBox1.CheckedChanged
        If ChBox1.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub
End Class
