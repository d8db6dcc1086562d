' The designer part of Frm_电量显示9560: Panel1 holds the mains and generator voltages (GroupBox3,
' GroupBox1), the totals (GroupBox4) and energy (GroupBox5) of the Lbl_Txt set, and the load's
' currents and power by phase (GroupBox2). The captions are set by Linguister, the values by TmrDisplay.
Partial Class Frm_电量显示9560

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.label38 = New System.Windows.Forms.Label()
        Me.label39 = New System.Windows.Forms.Label()
        Me.label40 = New System.Windows.Forms.Label()
        Me.label37 = New System.Windows.Forms.Label()
        Me.label36 = New System.Windows.Forms.Label()
        Me.label35 = New System.Windows.Forms.Label()
        Me.Lbl_Txt6 = New System.Windows.Forms.Label()
        Me.Lbl_Txt5 = New System.Windows.Forms.Label()
        Me.Lbl_Txt4 = New System.Windows.Forms.Label()
        Me.label34 = New System.Windows.Forms.Label()
        Me.label33 = New System.Windows.Forms.Label()
        Me.Lbl_Txt1 = New System.Windows.Forms.Label()
        Me.label41 = New System.Windows.Forms.Label()
        Me.Lbl_Txt3 = New System.Windows.Forms.Label()
        Me.Lbl_Val5 = New System.Windows.Forms.Label()
        Me.Lbl_Txt2 = New System.Windows.Forms.Label()
        Me.label32 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TmrDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Label158)
        Me.Panel1.Controls.Add(Me.Label162)
        Me.Panel1.Controls.Add(Me.Label177)
        Me.Panel1.Controls.Add(Me.Label160)
        Me.Panel1.Controls.Add(Me.Label155)
        Me.Panel1.Controls.Add(Me.Label167)
        Me.Panel1.Controls.Add(Me.Label179)
        Me.Panel1.Controls.Add(Me.Label169)
        Me.Panel1.Controls.Add(Me.Label171)
        Me.Panel1.Controls.Add(Me.Label147)
        Me.Panel1.Controls.Add(Me.Label164)
        Me.Panel1.Controls.Add(Me.Label149)
        Me.Panel1.Controls.Add(Me.Label173)
        Me.Panel1.Controls.Add(Me.Label151)
        Me.Panel1.Controls.Add(Me.Label175)
        Me.Panel1.Controls.Add(Me.Label153)
        Me.Panel1.Controls.Add(Me.Label83)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.Label87)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Controls.Add(Me.Label107)
        Me.Panel1.Controls.Add(Me.Label110)
        Me.Panel1.Controls.Add(Me.Label123)
        Me.Panel1.Controls.Add(Me.Label126)
        Me.Panel1.Controls.Add(Me.Label127)
        Me.Panel1.Controls.Add(Me.Label129)
        Me.Panel1.Controls.Add(Me.Label135)
        Me.Panel1.Controls.Add(Me.Label138)
        Me.Panel1.Controls.Add(Me.Label142)
        Me.Panel1.Controls.Add(Me.Label144)
        Me.Panel1.Controls.Add(Me.Label145)
        Me.Panel1.Controls.Add(Me.Label157)
        Me.Panel1.Controls.Add(Me.Label159)
        Me.Panel1.Controls.Add(Me.Label161)
        Me.Panel1.Controls.Add(Me.Label163)
        Me.Panel1.Controls.Add(Me.Label165)
        Me.Panel1.Controls.Add(Me.Label166)
        Me.Panel1.Controls.Add(Me.Label172)
        Me.Panel1.Controls.Add(Me.Label178)
        Me.Panel1.Controls.Add(Me.Label180)
        Me.Panel1.Controls.Add(Me.Label181)
        Me.Panel1.Controls.Add(Me.Label182)
        Me.Panel1.Controls.Add(Me.Label183)
        Me.Panel1.Controls.Add(Me.Label185)
        Me.Panel1.Controls.Add(Me.Label187)
        Me.Panel1.Controls.Add(Me.Label190)
        Me.Panel1.Controls.Add(Me.Label191)
        Me.Panel1.Controls.Add(Me.Label194)
        Me.Panel1.Controls.Add(Me.Label195)
        Me.Panel1.Controls.Add(Me.Label198)
        Me.Panel1.Controls.Add(Me.Label200)
        Me.Panel1.Controls.Add(Me.Label202)
        Me.Panel1.Controls.Add(Me.Label206)
        Me.Panel1.Controls.Add(Me.Label210)
        Me.Panel1.Controls.Add(Me.Label215)
        Me.Panel1.Controls.Add(Me.Label219)
        Me.Panel1.Controls.Add(Me.Label221)
        Me.Panel1.Controls.Add(Me.Label222)
        Me.Panel1.Controls.Add(Me.Label223)
        Me.Panel1.Controls.Add(Me.Label114)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.Label113)
        Me.Panel1.Controls.Add(Me.Label100)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label101)
        Me.Panel1.Controls.Add(Me.Label99)
        Me.Panel1.Controls.Add(Me.Label105)
        Me.Panel1.Controls.Add(Me.Label106)
        Me.Panel1.Controls.Add(Me.Label108)
        Me.Panel1.Controls.Add(Me.Label112)
        Me.Panel1.Controls.Add(Me.Label115)
        Me.Panel1.Controls.Add(Me.Label111)
        Me.Panel1.Controls.Add(Me.Label109)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.Label103)
        Me.Panel1.Controls.Add(Me.Label102)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 600)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 200)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Location = New System.Drawing.Point(266, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 200)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.label37)
        Me.GroupBox4.Controls.Add(Me.label36)
        Me.GroupBox4.Controls.Add(Me.label35)
        Me.GroupBox4.Controls.Add(Me.Lbl_Txt5)
        Me.GroupBox4.Controls.Add(Me.label34)
        Me.GroupBox4.Controls.Add(Me.label33)
        Me.GroupBox4.Controls.Add(Me.Lbl_Txt1)
        Me.GroupBox4.Controls.Add(Me.Lbl_Txt3)
        Me.GroupBox4.Controls.Add(Me.Lbl_Val5)
        Me.GroupBox4.Controls.Add(Me.Lbl_Txt2)
        Me.GroupBox4.Controls.Add(Me.label32)
        Me.GroupBox4.Location = New System.Drawing.Point(524, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(258, 128)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.label38)
        Me.GroupBox5.Controls.Add(Me.label39)
        Me.GroupBox5.Controls.Add(Me.label40)
        Me.GroupBox5.Controls.Add(Me.Lbl_Txt6)
        Me.GroupBox5.Controls.Add(Me.Lbl_Txt4)
        Me.GroupBox5.Controls.Add(Me.label41)
        Me.GroupBox5.Location = New System.Drawing.Point(524, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(258, 80)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.Label73)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.Label68)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Controls.Add(Me.Label76)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.Label81)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(774, 172)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 22)
        Me.Label5.TabIndex = 3
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 22)
        Me.Label7.TabIndex = 4
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 22)
        Me.Label6.TabIndex = 5
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(124, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 22)
        Me.Label8.TabIndex = 6
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(124, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 22)
        Me.Label9.TabIndex = 7
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(124, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 22)
        Me.Label12.TabIndex = 8
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(124, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 22)
        Me.Label11.TabIndex = 9
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(124, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 22)
        Me.Label13.TabIndex = 10
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(198, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 22)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "V"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(198, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 22)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "V"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(198, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 22)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "V"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(198, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 22)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "V"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(198, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 22)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "V"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(198, 144)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 22)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "V"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(198, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 22)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Hz"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(124, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 22)
        Me.Label14.TabIndex = 18
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(124, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 22)
        Me.Label10.TabIndex = 19
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 22)
        Me.Label4.TabIndex = 20
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(124, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 22)
        Me.Label30.TabIndex = 21
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(198, 72)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(44, 22)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "V"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 22)
        Me.Label27.TabIndex = 23
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(124, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 22)
        Me.Label29.TabIndex = 24
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 22)
        Me.Label25.TabIndex = 25
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 22)
        Me.Label24.TabIndex = 26
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 22)
        Me.Label23.TabIndex = 27
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 120)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 22)
        Me.Label26.TabIndex = 28
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(124, 120)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 22)
        Me.Label43.TabIndex = 29
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(198, 48)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 22)
        Me.Label47.TabIndex = 30
        Me.Label47.Text = "V"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(198, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(44, 22)
        Me.Label46.TabIndex = 31
        Me.Label46.Text = "V"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(124, 168)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 22)
        Me.Label45.TabIndex = 32
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(124, 144)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 22)
        Me.Label44.TabIndex = 33
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(198, 96)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 22)
        Me.Label49.TabIndex = 34
        Me.Label49.Text = "V"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(198, 144)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(44, 22)
        Me.Label51.TabIndex = 35
        Me.Label51.Text = "V"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 22)
        Me.Label22.TabIndex = 36
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(124, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(70, 22)
        Me.Label42.TabIndex = 37
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(124, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 22)
        Me.Label31.TabIndex = 38
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(198, 168)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(44, 22)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Hz"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(198, 120)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(44, 22)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "V"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(10, 168)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 22)
        Me.Label28.TabIndex = 41
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label37
        '
        Me.label37.Location = New System.Drawing.Point(208, 72)
        Me.label37.Name = "label37"
        Me.label37.Size = New System.Drawing.Size(44, 22)
        Me.label37.TabIndex = 42
        Me.label37.Text = "kVA"
        Me.label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label36
        '
        Me.label36.Location = New System.Drawing.Point(124, 72)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(80, 22)
        Me.label36.TabIndex = 43
        Me.label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label35
        '
        Me.label35.Location = New System.Drawing.Point(208, 48)
        Me.label35.Name = "label35"
        Me.label35.Size = New System.Drawing.Size(44, 22)
        Me.label35.TabIndex = 44
        Me.label35.Text = "kvar"
        Me.label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Txt5
        '
        Me.Lbl_Txt5.Location = New System.Drawing.Point(10, 96)
        Me.Lbl_Txt5.Name = "Lbl_Txt5"
        Me.Lbl_Txt5.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt5.TabIndex = 45
        Me.Lbl_Txt5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label34
        '
        Me.label34.Location = New System.Drawing.Point(124, 48)
        Me.label34.Name = "label34"
        Me.label34.Size = New System.Drawing.Size(80, 22)
        Me.label34.TabIndex = 46
        Me.label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label33
        '
        Me.label33.Location = New System.Drawing.Point(208, 24)
        Me.label33.Name = "label33"
        Me.label33.Size = New System.Drawing.Size(44, 22)
        Me.label33.TabIndex = 47
        Me.label33.Text = "kW"
        Me.label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Txt1
        '
        Me.Lbl_Txt1.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_Txt1.Name = "Lbl_Txt1"
        Me.Lbl_Txt1.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt1.TabIndex = 48
        Me.Lbl_Txt1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Txt3
        '
        Me.Lbl_Txt3.Location = New System.Drawing.Point(10, 72)
        Me.Lbl_Txt3.Name = "Lbl_Txt3"
        Me.Lbl_Txt3.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt3.TabIndex = 49
        Me.Lbl_Txt3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Val5
        '
        Me.Lbl_Val5.Location = New System.Drawing.Point(124, 96)
        Me.Lbl_Val5.Name = "Lbl_Val5"
        Me.Lbl_Val5.Size = New System.Drawing.Size(80, 22)
        Me.Lbl_Val5.TabIndex = 50
        Me.Lbl_Val5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Txt2
        '
        Me.Lbl_Txt2.Location = New System.Drawing.Point(10, 48)
        Me.Lbl_Txt2.Name = "Lbl_Txt2"
        Me.Lbl_Txt2.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt2.TabIndex = 51
        Me.Lbl_Txt2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label32
        '
        Me.label32.Location = New System.Drawing.Point(124, 24)
        Me.label32.Name = "label32"
        Me.label32.Size = New System.Drawing.Size(80, 22)
        Me.label32.TabIndex = 52
        Me.label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label38
        '
        Me.label38.Location = New System.Drawing.Point(124, 24)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(80, 22)
        Me.label38.TabIndex = 53
        Me.label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label39
        '
        Me.label39.Location = New System.Drawing.Point(208, 24)
        Me.label39.Name = "label39"
        Me.label39.Size = New System.Drawing.Size(44, 22)
        Me.label39.TabIndex = 54
        Me.label39.Text = "kWh"
        Me.label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label40
        '
        Me.label40.Location = New System.Drawing.Point(124, 48)
        Me.label40.Name = "label40"
        Me.label40.Size = New System.Drawing.Size(80, 22)
        Me.label40.TabIndex = 55
        Me.label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Txt6
        '
        Me.Lbl_Txt6.Location = New System.Drawing.Point(10, 48)
        Me.Lbl_Txt6.Name = "Lbl_Txt6"
        Me.Lbl_Txt6.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt6.TabIndex = 56
        Me.Lbl_Txt6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Txt4
        '
        Me.Lbl_Txt4.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_Txt4.Name = "Lbl_Txt4"
        Me.Lbl_Txt4.Size = New System.Drawing.Size(110, 22)
        Me.Lbl_Txt4.TabIndex = 57
        Me.Lbl_Txt4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label41
        '
        Me.label41.Location = New System.Drawing.Point(208, 48)
        Me.label41.Name = "label41"
        Me.label41.Size = New System.Drawing.Size(44, 22)
        Me.label41.TabIndex = 58
        Me.label41.Text = "kvarh"
        Me.label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(170, 140)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(100, 22)
        Me.Label75.TabIndex = 59
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(390, 140)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(100, 22)
        Me.Label77.TabIndex = 60
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(170, 68)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(100, 22)
        Me.Label65.TabIndex = 61
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(280, 44)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(100, 22)
        Me.Label63.TabIndex = 62
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(170, 116)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(100, 22)
        Me.Label71.TabIndex = 63
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(280, 116)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(100, 22)
        Me.Label73.TabIndex = 64
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(10, 92)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(150, 22)
        Me.Label59.TabIndex = 65
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(10, 140)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(150, 22)
        Me.Label61.TabIndex = 66
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(170, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 22)
        Me.Label54.TabIndex = 67
        Me.Label54.Text = "A"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(10, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(150, 22)
        Me.Label53.TabIndex = 68
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(280, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(100, 22)
        Me.Label55.TabIndex = 69
        Me.Label55.Text = "B"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(390, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 22)
        Me.Label56.TabIndex = 70
        Me.Label56.Text = "C"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(390, 68)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(100, 22)
        Me.Label67.TabIndex = 71
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(280, 68)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(100, 22)
        Me.Label66.TabIndex = 72
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(390, 44)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(100, 22)
        Me.Label64.TabIndex = 73
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(10, 44)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(150, 22)
        Me.Label57.TabIndex = 74
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(280, 92)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(100, 22)
        Me.Label69.TabIndex = 75
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(170, 92)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(100, 22)
        Me.Label68.TabIndex = 76
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(390, 92)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(100, 22)
        Me.Label70.TabIndex = 77
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(504, 44)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(60, 22)
        Me.Label78.TabIndex = 78
        Me.Label78.Text = "A"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(280, 140)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(100, 22)
        Me.Label76.TabIndex = 79
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(390, 116)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(100, 22)
        Me.Label74.TabIndex = 80
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(504, 116)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(60, 22)
        Me.Label81.TabIndex = 81
        Me.Label81.Text = "kVA"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(504, 92)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(60, 22)
        Me.Label80.TabIndex = 82
        Me.Label80.Text = "kvar"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(504, 68)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 22)
        Me.Label79.TabIndex = 83
        Me.Label79.Text = "kW"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(504, 140)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(60, 22)
        Me.Label82.TabIndex = 84
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 68)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(150, 22)
        Me.Label58.TabIndex = 85
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(10, 116)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(150, 22)
        Me.Label60.TabIndex = 86
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(170, 44)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 22)
        Me.Label62.TabIndex = 87
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        ' Labels the page does not fill: kept, hidden.
        '
        Me.Label88.Name = "Label88"
        Me.Label88.Visible = False
        Me.Label158.Name = "Label158"
        Me.Label158.Visible = False
        Me.Label162.Name = "Label162"
        Me.Label162.Visible = False
        Me.Label177.Name = "Label177"
        Me.Label177.Visible = False
        Me.Label160.Name = "Label160"
        Me.Label160.Visible = False
        Me.Label155.Name = "Label155"
        Me.Label155.Visible = False
        Me.Label167.Name = "Label167"
        Me.Label167.Visible = False
        Me.Label179.Name = "Label179"
        Me.Label179.Visible = False
        Me.Label169.Name = "Label169"
        Me.Label169.Visible = False
        Me.Label171.Name = "Label171"
        Me.Label171.Visible = False
        Me.Label147.Name = "Label147"
        Me.Label147.Visible = False
        Me.Label164.Name = "Label164"
        Me.Label164.Visible = False
        Me.Label149.Name = "Label149"
        Me.Label149.Visible = False
        Me.Label173.Name = "Label173"
        Me.Label173.Visible = False
        Me.Label151.Name = "Label151"
        Me.Label151.Visible = False
        Me.Label175.Name = "Label175"
        Me.Label175.Visible = False
        Me.Label153.Name = "Label153"
        Me.Label153.Visible = False
        Me.Label83.Name = "Label83"
        Me.Label83.Visible = False
        Me.Label85.Name = "Label85"
        Me.Label85.Visible = False
        Me.Label84.Name = "Label84"
        Me.Label84.Visible = False
        Me.Label90.Name = "Label90"
        Me.Label90.Visible = False
        Me.Label89.Name = "Label89"
        Me.Label89.Visible = False
        Me.Label87.Name = "Label87"
        Me.Label87.Visible = False
        Me.Label86.Name = "Label86"
        Me.Label86.Visible = False
        Me.Label91.Name = "Label91"
        Me.Label91.Visible = False
        Me.Label93.Name = "Label93"
        Me.Label93.Visible = False
        Me.Label92.Name = "Label92"
        Me.Label92.Visible = False
        Me.Label97.Name = "Label97"
        Me.Label97.Visible = False
        Me.Label95.Name = "Label95"
        Me.Label95.Visible = False
        Me.Label98.Name = "Label98"
        Me.Label98.Visible = False
        Me.Label107.Name = "Label107"
        Me.Label107.Visible = False
        Me.Label110.Name = "Label110"
        Me.Label110.Visible = False
        Me.Label123.Name = "Label123"
        Me.Label123.Visible = False
        Me.Label126.Name = "Label126"
        Me.Label126.Visible = False
        Me.Label127.Name = "Label127"
        Me.Label127.Visible = False
        Me.Label129.Name = "Label129"
        Me.Label129.Visible = False
        Me.Label135.Name = "Label135"
        Me.Label135.Visible = False
        Me.Label138.Name = "Label138"
        Me.Label138.Visible = False
        Me.Label142.Name = "Label142"
        Me.Label142.Visible = False
        Me.Label144.Name = "Label144"
        Me.Label144.Visible = False
        Me.Label145.Name = "Label145"
        Me.Label145.Visible = False
        Me.Label157.Name = "Label157"
        Me.Label157.Visible = False
        Me.Label159.Name = "Label159"
        Me.Label159.Visible = False
        Me.Label161.Name = "Label161"
        Me.Label161.Visible = False
        Me.Label163.Name = "Label163"
        Me.Label163.Visible = False
        Me.Label165.Name = "Label165"
        Me.Label165.Visible = False
        Me.Label166.Name = "Label166"
        Me.Label166.Visible = False
        Me.Label172.Name = "Label172"
        Me.Label172.Visible = False
        Me.Label178.Name = "Label178"
        Me.Label178.Visible = False
        Me.Label180.Name = "Label180"
        Me.Label180.Visible = False
        Me.Label181.Name = "Label181"
        Me.Label181.Visible = False
        Me.Label182.Name = "Label182"
        Me.Label182.Visible = False
        Me.Label183.Name = "Label183"
        Me.Label183.Visible = False
        Me.Label185.Name = "Label185"
        Me.Label185.Visible = False
        Me.Label187.Name = "Label187"
        Me.Label187.Visible = False
        Me.Label190.Name = "Label190"
        Me.Label190.Visible = False
        Me.Label191.Name = "Label191"
        Me.Label191.Visible = False
        Me.Label194.Name = "Label194"
        Me.Label194.Visible = False
        Me.Label195.Name = "Label195"
        Me.Label195.Visible = False
        Me.Label198.Name = "Label198"
        Me.Label198.Visible = False
        Me.Label200.Name = "Label200"
        Me.Label200.Visible = False
        Me.Label202.Name = "Label202"
        Me.Label202.Visible = False
        Me.Label206.Name = "Label206"
        Me.Label206.Visible = False
        Me.Label210.Name = "Label210"
        Me.Label210.Visible = False
        Me.Label215.Name = "Label215"
        Me.Label215.Visible = False
        Me.Label219.Name = "Label219"
        Me.Label219.Visible = False
        Me.Label221.Name = "Label221"
        Me.Label221.Visible = False
        Me.Label222.Name = "Label222"
        Me.Label222.Visible = False
        Me.Label223.Name = "Label223"
        Me.Label223.Visible = False
        Me.Label114.Name = "Label114"
        Me.Label114.Visible = False
        Me.Label94.Name = "Label94"
        Me.Label94.Visible = False
        Me.Label113.Name = "Label113"
        Me.Label113.Visible = False
        Me.Label100.Name = "Label100"
        Me.Label100.Visible = False
        Me.Label96.Name = "Label96"
        Me.Label96.Visible = False
        Me.Label101.Name = "Label101"
        Me.Label101.Visible = False
        Me.Label99.Name = "Label99"
        Me.Label99.Visible = False
        Me.Label105.Name = "Label105"
        Me.Label105.Visible = False
        Me.Label106.Name = "Label106"
        Me.Label106.Visible = False
        Me.Label108.Name = "Label108"
        Me.Label108.Visible = False
        Me.Label112.Name = "Label112"
        Me.Label112.Visible = False
        Me.Label115.Name = "Label115"
        Me.Label115.Visible = False
        Me.Label111.Name = "Label111"
        Me.Label111.Visible = False
        Me.Label109.Name = "Label109"
        Me.Label109.Visible = False
        Me.Label104.Name = "Label104"
        Me.Label104.Visible = False
        Me.Label103.Name = "Label103"
        Me.Label103.Visible = False
        Me.Label102.Name = "Label102"
        Me.Label102.Visible = False
        '
        'TmrDisplay
        '
        Me.TmrDisplay.Interval = 1000
        '
        'Frm_电量显示9560
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_电量显示9560"
        Me.Text = "HGM9560"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
