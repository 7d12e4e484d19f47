<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Com_T1 = New System.Windows.Forms.Timer(Me.components)
        Me.Bt_COM = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Tx_Com1 = New System.Windows.Forms.TextBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Tx_T1 = New System.Windows.Forms.Timer(Me.components)
        Me.Lb_com1 = New System.Windows.Forms.Label()
        Me.Lb_com2 = New System.Windows.Forms.Label()
        Me.Lb_com3 = New System.Windows.Forms.Label()
        Me.F_Tx1 = New System.Windows.Forms.Label()
        Me.Bt_1_1ch = New System.Windows.Forms.Button()
        Me.Bt_1_2ch = New System.Windows.Forms.Button()
        Me.Bt_1_3ch = New System.Windows.Forms.Button()
        Me.Bt_1_4ch = New System.Windows.Forms.Button()
        Me.Lb_1_1ch = New System.Windows.Forms.Label()
        Me.Lb_1_2ch = New System.Windows.Forms.Label()
        Me.Lb_1_3ch = New System.Windows.Forms.Label()
        Me.Lb_1_4ch = New System.Windows.Forms.Label()
        Me.De1_tx1 = New System.Windows.Forms.Label()
        Me.De1_tx2 = New System.Windows.Forms.Label()
        Me.Lb_ADD_No = New System.Windows.Forms.Label()
        Me.Bt_1_5ch = New System.Windows.Forms.Button()
        Me.Bt_1_6ch = New System.Windows.Forms.Button()
        Me.Bt_1_7ch = New System.Windows.Forms.Button()
        Me.Bt_1_8ch = New System.Windows.Forms.Button()
        Me.Lb_1_5ch = New System.Windows.Forms.Label()
        Me.Lb_1_6ch = New System.Windows.Forms.Label()
        Me.Lb_1_7ch = New System.Windows.Forms.Label()
        Me.Lb_1_8ch = New System.Windows.Forms.Label()
        Me.Bt_M2W = New System.Windows.Forms.Button()
        Me.Bt_M2R = New System.Windows.Forms.Button()
        Me.Tx3 = New System.Windows.Forms.TextBox()
        Me.Pa_A1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bt_1_ALLON = New System.Windows.Forms.Button()
        Me.Bt_1_ALLOFF = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CBox_S1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox_S1 = New System.Windows.Forms.CheckBox()
        Me.Lb_CKS1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Proglam = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CBox_M2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lb_Time = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Bt_M2 = New System.Windows.Forms.Button()
        Me.Bt_M1 = New System.Windows.Forms.Button()
        Me.Lb_Mood = New System.Windows.Forms.Label()
        Me.Alarm = New System.Windows.Forms.Timer(Me.components)
        Me.Lb_P1_C = New System.Windows.Forms.Label()
        Me.Lb_P1_F = New System.Windows.Forms.Label()
        Me.Lb_ADD_No2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Program_List = New System.Windows.Forms.ListBox()
        Me.Bt_re1 = New System.Windows.Forms.Button()
        Me.Tx_Program = New System.Windows.Forms.TextBox()
        Me.Au_ok = New System.Windows.Forms.Label()
        Me.Tx_PGok = New System.Windows.Forms.TextBox()
        Me.Pro_a = New System.Windows.Forms.Label()
        Me.Pro_b = New System.Windows.Forms.Label()
        Me.AutoStartF = New System.Windows.Forms.Label()
        Me.Time_T1 = New System.Windows.Forms.Timer(Me.components)
        Me.Lb_time_a = New System.Windows.Forms.Label()
        Me.Lb_time_b = New System.Windows.Forms.Label()
        Me.Lb_time_cnt1 = New System.Windows.Forms.Label()
        Me.test1 = New System.Windows.Forms.Label()
        Me.sw1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Bt_re2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Program_Name = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ChBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(6, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(70, 64)
        Me.ListBox1.TabIndex = 0
        '
        'Com_T1
        '
        Me.Com_T1.Enabled = True
        Me.Com_T1.Interval = 500
        '
        'Bt_COM
        '
        Me.Bt_COM.Location = New System.Drawing.Point(7, 7)
        Me.Bt_COM.Name = "Bt_COM"
        Me.Bt_COM.Size = New System.Drawing.Size(50, 50)
        Me.Bt_COM.TabIndex = 2
        Me.Bt_COM.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Tx_Com1)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 112)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "通信設定"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.Bt_COM)
        Me.Panel3.Location = New System.Drawing.Point(82, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(64, 64)
        Me.Panel3.TabIndex = 7
        '
        'Tx_Com1
        '
        Me.Tx_Com1.Location = New System.Drawing.Point(6, 86)
        Me.Tx_Com1.Name = "Tx_Com1"
        Me.Tx_Com1.Size = New System.Drawing.Size(140, 19)
        Me.Tx_Com1.TabIndex = 6
        Me.Tx_Com1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SerialPort1
        '
        '
        'Tx_T1
        '
        Me.Tx_T1.Enabled = True
        Me.Tx_T1.Interval = 12
        '
        'Lb_com1
        '
        Me.Lb_com1.AutoSize = True
        Me.Lb_com1.Location = New System.Drawing.Point(674, 21)
        Me.Lb_com1.Name = "Lb_com1"
        Me.Lb_com1.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com1.TabIndex = 5
        Me.Lb_com1.Text = "Lb_com1"
        '
        'Lb_com2
        '
        Me.Lb_com2.AutoSize = True
        Me.Lb_com2.Location = New System.Drawing.Point(674, 33)
        Me.Lb_com2.Name = "Lb_com2"
        Me.Lb_com2.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com2.TabIndex = 5
        Me.Lb_com2.Text = "Lb_com2"
        '
        'Lb_com3
        '
        Me.Lb_com3.AutoSize = True
        Me.Lb_com3.Location = New System.Drawing.Point(674, 47)
        Me.Lb_com3.Name = "Lb_com3"
        Me.Lb_com3.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com3.TabIndex = 5
        Me.Lb_com3.Text = "Lb_com3"
        '
        'F_Tx1
        '
        Me.F_Tx1.AutoSize = True
        Me.F_Tx1.Location = New System.Drawing.Point(674, 66)
        Me.F_Tx1.Name = "F_Tx1"
        Me.F_Tx1.Size = New System.Drawing.Size(35, 12)
        Me.F_Tx1.TabIndex = 5
        Me.F_Tx1.Text = "F_Tx1"
        '
        'Bt_1_1ch
        '
        Me.Bt_1_1ch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.Bt_1_1ch.Location = New System.Drawing.Point(40, 25)
        Me.Bt_1_1ch.Name = "Bt_1_1ch"
        Me.Bt_1_1ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_1ch.TabIndex = 6
        Me.Bt_1_1ch.Text = "1ch"
        Me.Bt_1_1ch.UseVisualStyleBackColor = False
        '
        'Bt_1_2ch
        '
        Me.Bt_1_2ch.Location = New System.Drawing.Point(120, 25)
        Me.Bt_1_2ch.Name = "Bt_1_2ch"
        Me.Bt_1_2ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_2ch.TabIndex = 6
        Me.Bt_1_2ch.Text = "2ch"
        Me.Bt_1_2ch.UseVisualStyleBackColor = True
        '
        'Bt_1_3ch
        '
        Me.Bt_1_3ch.Location = New System.Drawing.Point(200, 25)
        Me.Bt_1_3ch.Name = "Bt_1_3ch"
        Me.Bt_1_3ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_3ch.TabIndex = 6
        Me.Bt_1_3ch.Text = "3ch"
        Me.Bt_1_3ch.UseVisualStyleBackColor = True
        '
        'Bt_1_4ch
        '
        Me.Bt_1_4ch.Location = New System.Drawing.Point(280, 25)
        Me.Bt_1_4ch.Name = "Bt_1_4ch"
        Me.Bt_1_4ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_4ch.TabIndex = 6
        Me.Bt_1_4ch.Text = "4ch"
        Me.Bt_1_4ch.UseVisualStyleBackColor = True
        '
        'Lb_1_1ch
        '
        Me.Lb_1_1ch.AutoSize = True
        Me.Lb_1_1ch.Location = New System.Drawing.Point(728, 21)
        Me.Lb_1_1ch.Name = "Lb_1_1ch"
        Me.Lb_1_1ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_1ch.TabIndex = 7
        Me.Lb_1_1ch.Text = "Lb_1_1ch"
        '
        'Lb_1_2ch
        '
        Me.Lb_1_2ch.AutoSize = True
        Me.Lb_1_2ch.Location = New System.Drawing.Point(728, 33)
        Me.Lb_1_2ch.Name = "Lb_1_2ch"
        Me.Lb_1_2ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_2ch.TabIndex = 7
        Me.Lb_1_2ch.Text = "Lb_1_2ch"
        '
        'Lb_1_3ch
        '
        Me.Lb_1_3ch.AutoSize = True
        Me.Lb_1_3ch.Location = New System.Drawing.Point(728, 45)
        Me.Lb_1_3ch.Name = "Lb_1_3ch"
        Me.Lb_1_3ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_3ch.TabIndex = 7
        Me.Lb_1_3ch.Text = "Lb_1_3ch"
        '
        'Lb_1_4ch
        '
        Me.Lb_1_4ch.AutoSize = True
        Me.Lb_1_4ch.Location = New System.Drawing.Point(728, 57)
        Me.Lb_1_4ch.Name = "Lb_1_4ch"
        Me.Lb_1_4ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_4ch.TabIndex = 7
        Me.Lb_1_4ch.Text = "Lb_1_4ch"
        '
        'De1_tx1
        '
        Me.De1_tx1.AutoSize = True
        Me.De1_tx1.Location = New System.Drawing.Point(677, 81)
        Me.De1_tx1.Name = "De1_tx1"
        Me.De1_tx1.Size = New System.Drawing.Size(45, 12)
        Me.De1_tx1.TabIndex = 8
        Me.De1_tx1.Text = "De1_tx1"
        '
        'De1_tx2
        '
        Me.De1_tx2.AutoSize = True
        Me.De1_tx2.Location = New System.Drawing.Point(677, 98)
        Me.De1_tx2.Name = "De1_tx2"
        Me.De1_tx2.Size = New System.Drawing.Size(45, 12)
        Me.De1_tx2.TabIndex = 9
        Me.De1_tx2.Text = "De1_tx2"
        '
        'Lb_ADD_No
        '
        Me.Lb_ADD_No.AutoSize = True
        Me.Lb_ADD_No.Location = New System.Drawing.Point(738, 77)
        Me.Lb_ADD_No.Name = "Lb_ADD_No"
        Me.Lb_ADD_No.Size = New System.Drawing.Size(63, 12)
        Me.Lb_ADD_No.TabIndex = 11
        Me.Lb_ADD_No.Text = "Lb_ADD_No"
        '
        'Bt_1_5ch
        '
        Me.Bt_1_5ch.Location = New System.Drawing.Point(360, 25)
        Me.Bt_1_5ch.Name = "Bt_1_5ch"
        Me.Bt_1_5ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_5ch.TabIndex = 12
        Me.Bt_1_5ch.Text = "5ch"
        Me.Bt_1_5ch.UseVisualStyleBackColor = True
        '
        'Bt_1_6ch
        '
        Me.Bt_1_6ch.Location = New System.Drawing.Point(440, 25)
        Me.Bt_1_6ch.Name = "Bt_1_6ch"
        Me.Bt_1_6ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_6ch.TabIndex = 12
        Me.Bt_1_6ch.Text = "6ch"
        Me.Bt_1_6ch.UseVisualStyleBackColor = True
        '
        'Bt_1_7ch
        '
        Me.Bt_1_7ch.Location = New System.Drawing.Point(520, 25)
        Me.Bt_1_7ch.Name = "Bt_1_7ch"
        Me.Bt_1_7ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_7ch.TabIndex = 12
        Me.Bt_1_7ch.Text = "7ch"
        Me.Bt_1_7ch.UseVisualStyleBackColor = True
        '
        'Bt_1_8ch
        '
        Me.Bt_1_8ch.Location = New System.Drawing.Point(600, 25)
        Me.Bt_1_8ch.Name = "Bt_1_8ch"
        Me.Bt_1_8ch.Size = New System.Drawing.Size(70, 70)
        Me.Bt_1_8ch.TabIndex = 12
        Me.Bt_1_8ch.Text = "8ch"
        Me.Bt_1_8ch.UseVisualStyleBackColor = True
        '
        'Lb_1_5ch
        '
        Me.Lb_1_5ch.AutoSize = True
        Me.Lb_1_5ch.Location = New System.Drawing.Point(783, 21)
        Me.Lb_1_5ch.Name = "Lb_1_5ch"
        Me.Lb_1_5ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_5ch.TabIndex = 13
        Me.Lb_1_5ch.Text = "Lb_1_5ch"
        '
        'Lb_1_6ch
        '
        Me.Lb_1_6ch.AutoSize = True
        Me.Lb_1_6ch.Location = New System.Drawing.Point(783, 33)
        Me.Lb_1_6ch.Name = "Lb_1_6ch"
        Me.Lb_1_6ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_6ch.TabIndex = 13
        Me.Lb_1_6ch.Text = "Lb_1_6ch"
        '
        'Lb_1_7ch
        '
        Me.Lb_1_7ch.AutoSize = True
        Me.Lb_1_7ch.Location = New System.Drawing.Point(783, 45)
        Me.Lb_1_7ch.Name = "Lb_1_7ch"
        Me.Lb_1_7ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_7ch.TabIndex = 13
        Me.Lb_1_7ch.Text = "Lb_1_7ch"
        '
        'Lb_1_8ch
        '
        Me.Lb_1_8ch.AutoSize = True
        Me.Lb_1_8ch.Location = New System.Drawing.Point(783, 59)
        Me.Lb_1_8ch.Name = "Lb_1_8ch"
        Me.Lb_1_8ch.Size = New System.Drawing.Size(49, 12)
        Me.Lb_1_8ch.TabIndex = 13
        Me.Lb_1_8ch.Text = "Lb_1_8ch"
        '
        'Bt_M2W
        '
        Me.Bt_M2W.Location = New System.Drawing.Point(153, 12)
        Me.Bt_M2W.Name = "Bt_M2W"
        Me.Bt_M2W.Size = New System.Drawing.Size(60, 30)
        Me.Bt_M2W.TabIndex = 14
        Me.Bt_M2W.Text = "変 更"
        Me.Bt_M2W.UseVisualStyleBackColor = True
        '
        'Bt_M2R
        '
        Me.Bt_M2R.Location = New System.Drawing.Point(13, 12)
        Me.Bt_M2R.Name = "Bt_M2R"
        Me.Bt_M2R.Size = New System.Drawing.Size(60, 30)
        Me.Bt_M2R.TabIndex = 14
        Me.Bt_M2R.Text = "読込"
        Me.Bt_M2R.UseVisualStyleBackColor = True
        '
        'Tx3
        '
        Me.Tx3.Location = New System.Drawing.Point(79, 18)
        Me.Tx3.Name = "Tx3"
        Me.Tx3.Size = New System.Drawing.Size(40, 19)
        Me.Tx3.TabIndex = 15
        Me.Tx3.Text = "0"
        Me.Tx3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pa_A1
        '
        Me.Pa_A1.BackColor = System.Drawing.Color.Red
        Me.Pa_A1.Location = New System.Drawing.Point(15, 25)
        Me.Pa_A1.Name = "Pa_A1"
        Me.Pa_A1.Size = New System.Drawing.Size(10, 70)
        Me.Pa_A1.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Address"
        '
        'Bt_1_ALLON
        '
        Me.Bt_1_ALLON.Location = New System.Drawing.Point(690, 25)
        Me.Bt_1_ALLON.Name = "Bt_1_ALLON"
        Me.Bt_1_ALLON.Size = New System.Drawing.Size(70, 30)
        Me.Bt_1_ALLON.TabIndex = 18
        Me.Bt_1_ALLON.Text = "ALL ON"
        Me.Bt_1_ALLON.UseVisualStyleBackColor = True
        '
        'Bt_1_ALLOFF
        '
        Me.Bt_1_ALLOFF.Location = New System.Drawing.Point(690, 65)
        Me.Bt_1_ALLOFF.Name = "Bt_1_ALLOFF"
        Me.Bt_1_ALLOFF.Size = New System.Drawing.Size(70, 30)
        Me.Bt_1_ALLOFF.TabIndex = 18
        Me.Bt_1_ALLOFF.Text = "ALL OFF"
        Me.Bt_1_ALLOFF.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Pa_A1)
        Me.GroupBox2.Controls.Add(Me.Bt_1_ALLOFF)
        Me.GroupBox2.Controls.Add(Me.Bt_1_1ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_ALLON)
        Me.GroupBox2.Controls.Add(Me.Bt_1_2ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_3ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_4ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_5ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_6ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_7ch)
        Me.GroupBox2.Controls.Add(Me.Bt_1_8ch)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(900, 115)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " 【  No.1 】 "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.CBox_S1)
        Me.Panel2.Controls.Add(Me.CheckBox_S1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(780, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(100, 80)
        Me.Panel2.TabIndex = 21
        '
        'CBox_S1
        '
        Me.CBox_S1.FormattingEnabled = True
        Me.CBox_S1.Location = New System.Drawing.Point(10, 24)
        Me.CBox_S1.Name = "CBox_S1"
        Me.CBox_S1.Size = New System.Drawing.Size(50, 20)
        Me.CBox_S1.TabIndex = 20
        '
        'CheckBox_S1
        '
        Me.CheckBox_S1.AutoSize = True
        Me.CheckBox_S1.Location = New System.Drawing.Point(10, 55)
        Me.CheckBox_S1.Name = "CheckBox_S1"
        Me.CheckBox_S1.Size = New System.Drawing.Size(80, 16)
        Me.CheckBox_S1.TabIndex = 19
        Me.CheckBox_S1.Text = "Momentary"
        Me.CheckBox_S1.UseVisualStyleBackColor = True
        '
        'Lb_CKS1
        '
        Me.Lb_CKS1.AutoSize = True
        Me.Lb_CKS1.Location = New System.Drawing.Point(807, 73)
        Me.Lb_CKS1.Name = "Lb_CKS1"
        Me.Lb_CKS1.Size = New System.Drawing.Size(54, 12)
        Me.Lb_CKS1.TabIndex = 20
        Me.Lb_CKS1.Text = "Check_S1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Proglam)
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Lb_Time)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Bt_M2)
        Me.GroupBox3.Controls.Add(Me.Bt_M1)
        Me.GroupBox3.Location = New System.Drawing.Point(170, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(439, 112)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "モード指定"
        '
        'Proglam
        '
        Me.Proglam.Location = New System.Drawing.Point(132, 20)
        Me.Proglam.Name = "Proglam"
        Me.Proglam.Size = New System.Drawing.Size(90, 30)
        Me.Proglam.TabIndex = 255
        Me.Proglam.Text = "プログラム"
        Me.Proglam.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Panel4.Controls.Add(Me.CBox_M2)
        Me.Panel4.Controls.Add(Me.Tx3)
        Me.Panel4.Controls.Add(Me.Bt_M2W)
        Me.Panel4.Controls.Add(Me.Bt_M2R)
        Me.Panel4.Location = New System.Drawing.Point(132, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(292, 48)
        Me.Panel4.TabIndex = 17
        '
        'CBox_M2
        '
        Me.CBox_M2.FormattingEnabled = True
        Me.CBox_M2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBox_M2.Location = New System.Drawing.Point(220, 17)
        Me.CBox_M2.Name = "CBox_M2"
        Me.CBox_M2.Size = New System.Drawing.Size(50, 20)
        Me.CBox_M2.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(110, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "→"
        '
        'Lb_Time
        '
        Me.Lb_Time.AutoSize = True
        Me.Lb_Time.BackColor = System.Drawing.Color.White
        Me.Lb_Time.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lb_Time.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lb_Time.Location = New System.Drawing.Point(238, 19)
        Me.Lb_Time.Name = "Lb_Time"
        Me.Lb_Time.Size = New System.Drawing.Size(123, 29)
        Me.Lb_Time.TabIndex = 254
        Me.Lb_Time.Text = "00:00:00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(109, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "→"
        '
        'Bt_M2
        '
        Me.Bt_M2.Location = New System.Drawing.Point(14, 65)
        Me.Bt_M2.Name = "Bt_M2"
        Me.Bt_M2.Size = New System.Drawing.Size(90, 30)
        Me.Bt_M2.TabIndex = 0
        Me.Bt_M2.Text = "Address設定"
        Me.Bt_M2.UseVisualStyleBackColor = True
        '
        'Bt_M1
        '
        Me.Bt_M1.Location = New System.Drawing.Point(14, 20)
        Me.Bt_M1.Name = "Bt_M1"
        Me.Bt_M1.Size = New System.Drawing.Size(90, 30)
        Me.Bt_M1.TabIndex = 0
        Me.Bt_M1.Text = "通　常"
        Me.Bt_M1.UseVisualStyleBackColor = True
        '
        'Lb_Mood
        '
        Me.Lb_Mood.AutoSize = True
        Me.Lb_Mood.Location = New System.Drawing.Point(813, 88)
        Me.Lb_Mood.Name = "Lb_Mood"
        Me.Lb_Mood.Size = New System.Drawing.Size(48, 12)
        Me.Lb_Mood.TabIndex = 22
        Me.Lb_Mood.Text = "Lb_Mood"
        '
        'Alarm
        '
        Me.Alarm.Enabled = True
        '
        'Lb_P1_C
        '
        Me.Lb_P1_C.AutoSize = True
        Me.Lb_P1_C.Location = New System.Drawing.Point(839, 21)
        Me.Lb_P1_C.Name = "Lb_P1_C"
        Me.Lb_P1_C.Size = New System.Drawing.Size(46, 12)
        Me.Lb_P1_C.TabIndex = 23
        Me.Lb_P1_C.Text = "Lb_P1_C"
        '
        'Lb_P1_F
        '
        Me.Lb_P1_F.AutoSize = True
        Me.Lb_P1_F.Location = New System.Drawing.Point(839, 33)
        Me.Lb_P1_F.Name = "Lb_P1_F"
        Me.Lb_P1_F.Size = New System.Drawing.Size(45, 12)
        Me.Lb_P1_F.TabIndex = 23
        Me.Lb_P1_F.Text = "Lb_P1_F"
        '
        'Lb_ADD_No2
        '
        Me.Lb_ADD_No2.AutoSize = True
        Me.Lb_ADD_No2.Location = New System.Drawing.Point(738, 88)
        Me.Lb_ADD_No2.Name = "Lb_ADD_No2"
        Me.Lb_ADD_No2.Size = New System.Drawing.Size(69, 12)
        Me.Lb_ADD_No2.TabIndex = 24
        Me.Lb_ADD_No2.Text = "Lb_ADD_No2"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(663, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 116)
        Me.Panel1.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(714, 406)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 12)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Sample Lab (lab.example)"
        '
        'Program_List
        '
        Me.Program_List.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Program_List.FormattingEnabled = True
        Me.Program_List.DisplayMember = "Name"
        Me.Program_List.ItemHeight = 12
        Me.Program_List.Location = New System.Drawing.Point(5, 295)
        Me.Program_List.Name = "Program_List"
        Me.Program_List.Size = New System.Drawing.Size(350, 100)
        Me.Program_List.TabIndex = 228
        '
        'Bt_re1
        '
        Me.Bt_re1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Bt_re1.Location = New System.Drawing.Point(295, 260)
        Me.Bt_re1.Name = "Bt_re1"
        Me.Bt_re1.Size = New System.Drawing.Size(60, 30)
        Me.Bt_re1.TabIndex = 229
        Me.Bt_re1.Text = "更新"
        Me.Bt_re1.UseVisualStyleBackColor = False
        '
        'Tx_Program
        '
        Me.Tx_Program.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_Program.Location = New System.Drawing.Point(390, 295)
        Me.Tx_Program.Multiline = True
        Me.Tx_Program.Name = "Tx_Program"
        Me.Tx_Program.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Tx_Program.Size = New System.Drawing.Size(300, 100)
        Me.Tx_Program.TabIndex = 230
        '
        'Au_ok
        '
        Me.Au_ok.AutoSize = True
        Me.Au_ok.Location = New System.Drawing.Point(796, 278)
        Me.Au_ok.Name = "Au_ok"
        Me.Au_ok.Size = New System.Drawing.Size(11, 12)
        Me.Au_ok.TabIndex = 232
        Me.Au_ok.Text = "0"
        '
        'Tx_PGok
        '
        Me.Tx_PGok.ForeColor = System.Drawing.Color.Red
        Me.Tx_PGok.Location = New System.Drawing.Point(522, 266)
        Me.Tx_PGok.Name = "Tx_PGok"
        Me.Tx_PGok.Size = New System.Drawing.Size(100, 19)
        Me.Tx_PGok.TabIndex = 246
        Me.Tx_PGok.Text = "プログラム未選択"
        Me.Tx_PGok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pro_a
        '
        Me.Pro_a.AutoSize = True
        Me.Pro_a.Location = New System.Drawing.Point(796, 298)
        Me.Pro_a.Name = "Pro_a"
        Me.Pro_a.Size = New System.Drawing.Size(11, 12)
        Me.Pro_a.TabIndex = 232
        Me.Pro_a.Text = "0"
        '
        'Pro_b
        '
        Me.Pro_b.AutoSize = True
        Me.Pro_b.Location = New System.Drawing.Point(796, 320)
        Me.Pro_b.Name = "Pro_b"
        Me.Pro_b.Size = New System.Drawing.Size(11, 12)
        Me.Pro_b.TabIndex = 232
        Me.Pro_b.Text = "0"
        '
        'AutoStartF
        '
        Me.AutoStartF.AutoSize = True
        Me.AutoStartF.Location = New System.Drawing.Point(796, 332)
        Me.AutoStartF.Name = "AutoStartF"
        Me.AutoStartF.Size = New System.Drawing.Size(11, 12)
        Me.AutoStartF.TabIndex = 232
        Me.AutoStartF.Text = "0"
        '
        'Time_T1
        '
        Me.Time_T1.Enabled = True
        '
        'Lb_time_a
        '
        Me.Lb_time_a.AutoSize = True
        Me.Lb_time_a.Location = New System.Drawing.Point(724, 298)
        Me.Lb_time_a.Name = "Lb_time_a"
        Me.Lb_time_a.Size = New System.Drawing.Size(53, 12)
        Me.Lb_time_a.TabIndex = 256
        Me.Lb_time_a.Text = "Lb_time_a"
        '
        'Lb_time_b
        '
        Me.Lb_time_b.AutoSize = True
        Me.Lb_time_b.Location = New System.Drawing.Point(724, 278)
        Me.Lb_time_b.Name = "Lb_time_b"
        Me.Lb_time_b.Size = New System.Drawing.Size(53, 12)
        Me.Lb_time_b.TabIndex = 256
        Me.Lb_time_b.Text = "Lb_time_b"
        '
        'Lb_time_cnt1
        '
        Me.Lb_time_cnt1.AutoSize = True
        Me.Lb_time_cnt1.Location = New System.Drawing.Point(720, 331)
        Me.Lb_time_cnt1.Name = "Lb_time_cnt1"
        Me.Lb_time_cnt1.Size = New System.Drawing.Size(69, 12)
        Me.Lb_time_cnt1.TabIndex = 256
        Me.Lb_time_cnt1.Text = "Lb_time_cnt1"
        '
        'test1
        '
        Me.test1.AutoSize = True
        Me.test1.Location = New System.Drawing.Point(821, 298)
        Me.test1.Name = "test1"
        Me.test1.Size = New System.Drawing.Size(11, 12)
        Me.test1.TabIndex = 232
        Me.test1.Text = "0"
        '
        'sw1
        '
        Me.sw1.AutoSize = True
        Me.sw1.Location = New System.Drawing.Point(764, 354)
        Me.sw1.Name = "sw1"
        Me.sw1.Size = New System.Drawing.Size(25, 12)
        Me.sw1.TabIndex = 232
        Me.sw1.Text = "sw1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 278)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 12)
        Me.Label5.TabIndex = 257
        Me.Label5.Text = "プログラム ファイル一覧"
        '
        'Bt_re2
        '
        Me.Bt_re2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Bt_re2.Location = New System.Drawing.Point(630, 260)
        Me.Bt_re2.Name = "Bt_re2"
        Me.Bt_re2.Size = New System.Drawing.Size(60, 30)
        Me.Bt_re2.TabIndex = 229
        Me.Bt_re2.Text = "更新"
        Me.Bt_re2.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(390, 278)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 12)
        Me.Label6.TabIndex = 257
        Me.Label6.Text = "プログラム"
        '
        'Program_Name
        '
        Me.Program_Name.AutoSize = True
        Me.Program_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Program_Name.Location = New System.Drawing.Point(9, 406)
        Me.Program_Name.Name = "Program_Name"
        Me.Program_Name.Size = New System.Drawing.Size(80, 12)
        Me.Program_Name.TabIndex = 258
        Me.Program_Name.Text = "Program_Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(490, 270)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 257
        Me.Label7.Text = "判定"
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(711, 266)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(164, 128)
        Me.Panel5.TabIndex = 259
        '
        'ChBox1
        '
        Me.ChBox1.AutoSize = True
        Me.ChBox1.Location = New System.Drawing.Point(5, 402)
        Me.ChBox1.Name = "ChBox1"
        Me.ChBox1.Size = New System.Drawing.Size(113, 16)
        Me.ChBox1.TabIndex = 260
        Me.ChBox1.Text = "ソフトを前面に出す"
        Me.ChBox1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(910, 425)
        Me.Controls.Add(Me.ChBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Tx_PGok)
        Me.Controls.Add(Me.Program_Name)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Lb_time_cnt1)
        Me.Controls.Add(Me.Lb_time_b)
        Me.Controls.Add(Me.Lb_time_a)
        Me.Controls.Add(Me.test1)
        Me.Controls.Add(Me.sw1)
        Me.Controls.Add(Me.AutoStartF)
        Me.Controls.Add(Me.Pro_b)
        Me.Controls.Add(Me.Pro_a)
        Me.Controls.Add(Me.Au_ok)
        Me.Controls.Add(Me.Tx_Program)
        Me.Controls.Add(Me.Bt_re2)
        Me.Controls.Add(Me.Bt_re1)
        Me.Controls.Add(Me.Program_List)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lb_ADD_No2)
        Me.Controls.Add(Me.Lb_P1_F)
        Me.Controls.Add(Me.Lb_P1_C)
        Me.Controls.Add(Me.Lb_Mood)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Lb_CKS1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Lb_1_8ch)
        Me.Controls.Add(Me.Lb_1_7ch)
        Me.Controls.Add(Me.Lb_1_6ch)
        Me.Controls.Add(Me.Lb_1_5ch)
        Me.Controls.Add(Me.Lb_ADD_No)
        Me.Controls.Add(Me.De1_tx2)
        Me.Controls.Add(Me.De1_tx1)
        Me.Controls.Add(Me.Lb_1_4ch)
        Me.Controls.Add(Me.Lb_1_3ch)
        Me.Controls.Add(Me.Lb_1_2ch)
        Me.Controls.Add(Me.Lb_1_1ch)
        Me.Controls.Add(Me.F_Tx1)
        Me.Controls.Add(Me.Lb_com3)
        Me.Controls.Add(Me.Lb_com2)
        Me.Controls.Add(Me.Lb_com1)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "M17 制御ソフト　(ver.230915.1)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Com_T1 As System.Windows.Forms.Timer
    Friend WithEvents Bt_COM As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Tx_Com1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Tx_T1 As System.Windows.Forms.Timer
    Friend WithEvents Lb_com1 As System.Windows.Forms.Label
    Friend WithEvents Lb_com2 As System.Windows.Forms.Label
    Friend WithEvents Lb_com3 As System.Windows.Forms.Label
    Friend WithEvents F_Tx1 As System.Windows.Forms.Label
    Friend WithEvents Bt_1_1ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_2ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_3ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_4ch As System.Windows.Forms.Button
    Friend WithEvents Lb_1_1ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_2ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_3ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_4ch As System.Windows.Forms.Label
    Friend WithEvents De1_tx1 As System.Windows.Forms.Label
    Friend WithEvents De1_tx2 As System.Windows.Forms.Label
    Friend WithEvents Lb_ADD_No As System.Windows.Forms.Label
    Friend WithEvents Bt_1_5ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_6ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_7ch As System.Windows.Forms.Button
    Friend WithEvents Bt_1_8ch As System.Windows.Forms.Button
    Friend WithEvents Lb_1_5ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_6ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_7ch As System.Windows.Forms.Label
    Friend WithEvents Lb_1_8ch As System.Windows.Forms.Label
    Friend WithEvents Bt_M2W As System.Windows.Forms.Button
    Friend WithEvents Bt_M2R As System.Windows.Forms.Button
    Friend WithEvents Tx3 As System.Windows.Forms.TextBox
    Friend WithEvents Pa_A1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bt_1_ALLON As System.Windows.Forms.Button
    Friend WithEvents Bt_1_ALLOFF As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_S1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_S1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Lb_CKS1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Bt_M2 As System.Windows.Forms.Button
    Friend WithEvents Bt_M1 As System.Windows.Forms.Button
    Friend WithEvents Lb_Mood As System.Windows.Forms.Label
    Friend WithEvents CBox_M2 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Alarm As System.Windows.Forms.Timer
    Friend WithEvents Lb_P1_C As System.Windows.Forms.Label
    Friend WithEvents Lb_P1_F As System.Windows.Forms.Label
    Friend WithEvents Lb_ADD_No2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Program_List As System.Windows.Forms.ListBox
    Friend WithEvents Bt_re1 As System.Windows.Forms.Button
    Friend WithEvents Tx_Program As System.Windows.Forms.TextBox
    Friend WithEvents Au_ok As System.Windows.Forms.Label
    Friend WithEvents Tx_PGok As System.Windows.Forms.TextBox
    Friend WithEvents Pro_a As System.Windows.Forms.Label
    Friend WithEvents Pro_b As System.Windows.Forms.Label
    Friend WithEvents AutoStartF As System.Windows.Forms.Label
    Friend WithEvents Lb_Time As System.Windows.Forms.Label
    Friend WithEvents Time_T1 As System.Windows.Forms.Timer
    Friend WithEvents Proglam As System.Windows.Forms.Button
    Friend WithEvents Lb_time_a As System.Windows.Forms.Label
    Friend WithEvents Lb_time_b As System.Windows.Forms.Label
    Friend WithEvents Lb_time_cnt1 As System.Windows.Forms.Label
    Friend WithEvents test1 As System.Windows.Forms.Label
    Friend WithEvents sw1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Bt_re2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Program_Name As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ChBox1 As System.Windows.Forms.CheckBox

End Class
