<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_实时1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TmrDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TmrDisplay
        '
        Me.TmrDisplay.Interval = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label115)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(248, 102)
        Me.GroupBox1.Text = "发动机"
        Me.GroupBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(6, 18)
        Me.Label13.Size = New System.Drawing.Size(84, 18)
        Me.Label13.Text = "转速"
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(90, 18)
        Me.Label9.Size = New System.Drawing.Size(155, 18)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(6, 38)
        Me.Label14.Size = New System.Drawing.Size(84, 18)
        Me.Label14.Text = "电池电压"
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(90, 38)
        Me.Label10.Size = New System.Drawing.Size(155, 18)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(6, 58)
        Me.Label15.Size = New System.Drawing.Size(84, 18)
        Me.Label15.Text = "充电机电压"
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(90, 58)
        Me.Label11.Size = New System.Drawing.Size(155, 18)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        '
        'Label115
        '
        Me.Label115.Name = "Label115"
        Me.Label115.Location = New System.Drawing.Point(6, 78)
        Me.Label115.Size = New System.Drawing.Size(84, 18)
        Me.Label115.Text = "信号强度"
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(90, 78)
        Me.Label12.Size = New System.Drawing.Size(155, 18)
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(4, 106)
        Me.GroupBox2.Size = New System.Drawing.Size(248, 122)
        Me.GroupBox2.Text = "传感器"
        Me.GroupBox2.TabStop = False
        '
        'Label27
        '
        Me.Label27.Name = "Label27"
        Me.Label27.Location = New System.Drawing.Point(6, 18)
        Me.Label27.Size = New System.Drawing.Size(84, 18)
        Me.Label27.Text = "温度"
        '
        'Label32
        '
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(90, 18)
        Me.Label32.Size = New System.Drawing.Size(155, 18)
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        '
        'Label28
        '
        Me.Label28.Name = "Label28"
        Me.Label28.Location = New System.Drawing.Point(6, 38)
        Me.Label28.Size = New System.Drawing.Size(84, 18)
        Me.Label28.Text = "压力"
        '
        'Label33
        '
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(90, 38)
        Me.Label33.Size = New System.Drawing.Size(155, 18)
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        '
        'Label29
        '
        Me.Label29.Name = "Label29"
        Me.Label29.Location = New System.Drawing.Point(6, 58)
        Me.Label29.Size = New System.Drawing.Size(84, 18)
        Me.Label29.Text = "液位"
        '
        'Label34
        '
        Me.Label34.Name = "Label34"
        Me.Label34.Location = New System.Drawing.Point(90, 58)
        Me.Label34.Size = New System.Drawing.Size(155, 18)
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        '
        'Label30
        '
        Me.Label30.Name = "Label30"
        Me.Label30.Location = New System.Drawing.Point(6, 78)
        Me.Label30.Size = New System.Drawing.Size(84, 18)
        Me.Label30.Text = "可编程传感器1"
        '
        'Label35
        '
        Me.Label35.Name = "Label35"
        Me.Label35.Location = New System.Drawing.Point(90, 78)
        Me.Label35.Size = New System.Drawing.Size(155, 18)
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        '
        'Label31
        '
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(6, 98)
        Me.Label31.Size = New System.Drawing.Size(84, 18)
        Me.Label31.Text = "可编程传感器2"
        '
        'Label36
        '
        Me.Label36.Name = "Label36"
        Me.Label36.Location = New System.Drawing.Point(90, 98)
        Me.Label36.Size = New System.Drawing.Size(155, 18)
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Location = New System.Drawing.Point(4, 230)
        Me.GroupBox3.Size = New System.Drawing.Size(248, 44)
        Me.GroupBox3.Text = "保养"
        Me.GroupBox3.TabStop = False
        '
        'Label16
        '
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(6, 18)
        Me.Label16.Size = New System.Drawing.Size(84, 18)
        Me.Label16.Text = "保养倒计时"
        '
        'Label90
        '
        Me.Label90.Name = "Label90"
        Me.Label90.Location = New System.Drawing.Point(90, 18)
        Me.Label90.Size = New System.Drawing.Size(155, 18)
        Me.Label90.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Panel2)
        Me.GroupBox7.Controls.Add(Me.Label56)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.PictureBox13)
        Me.GroupBox7.Controls.Add(Me.Label85)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Location = New System.Drawing.Point(4, 278)
        Me.GroupBox7.Size = New System.Drawing.Size(248, 290)
        Me.GroupBox7.Text = "输入口"
        Me.GroupBox7.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox9)
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.PictureBox11)
        Me.Panel2.Controls.Add(Me.PictureBox12)
        Me.Panel2.Controls.Add(Me.PictureBox22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(6, 18)
        Me.Panel2.Size = New System.Drawing.Size(20, 234)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        '
        'Label56
        '
        Me.Label56.Name = "Label56"
        Me.Label56.Location = New System.Drawing.Point(30, 18)
        Me.Label56.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox2
        '
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Location = New System.Drawing.Point(2, 19)
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        '
        'Label66
        '
        Me.Label66.Name = "Label66"
        Me.Label66.Location = New System.Drawing.Point(30, 36)
        Me.Label66.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox3
        '
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Location = New System.Drawing.Point(2, 37)
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        '
        'Label55
        '
        Me.Label55.Name = "Label55"
        Me.Label55.Location = New System.Drawing.Point(30, 54)
        Me.Label55.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox4
        '
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Location = New System.Drawing.Point(2, 55)
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        '
        'Label54
        '
        Me.Label54.Name = "Label54"
        Me.Label54.Location = New System.Drawing.Point(30, 72)
        Me.Label54.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox5
        '
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Location = New System.Drawing.Point(2, 73)
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        '
        'Label53
        '
        Me.Label53.Name = "Label53"
        Me.Label53.Location = New System.Drawing.Point(30, 90)
        Me.Label53.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox6
        '
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Location = New System.Drawing.Point(2, 91)
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        '
        'Label52
        '
        Me.Label52.Name = "Label52"
        Me.Label52.Location = New System.Drawing.Point(30, 108)
        Me.Label52.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox7
        '
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Location = New System.Drawing.Point(2, 109)
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        '
        'Label51
        '
        Me.Label51.Name = "Label51"
        Me.Label51.Location = New System.Drawing.Point(30, 126)
        Me.Label51.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox8
        '
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Location = New System.Drawing.Point(2, 127)
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        '
        'Label50
        '
        Me.Label50.Name = "Label50"
        Me.Label50.Location = New System.Drawing.Point(30, 144)
        Me.Label50.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox9
        '
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Location = New System.Drawing.Point(2, 145)
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        '
        'Label49
        '
        Me.Label49.Name = "Label49"
        Me.Label49.Location = New System.Drawing.Point(30, 162)
        Me.Label49.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox10
        '
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Location = New System.Drawing.Point(2, 163)
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        '
        'Label69
        '
        Me.Label69.Name = "Label69"
        Me.Label69.Location = New System.Drawing.Point(30, 180)
        Me.Label69.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox11
        '
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Location = New System.Drawing.Point(2, 181)
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        '
        'Label74
        '
        Me.Label74.Name = "Label74"
        Me.Label74.Location = New System.Drawing.Point(30, 198)
        Me.Label74.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox12
        '
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Location = New System.Drawing.Point(2, 199)
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        '
        'Label73
        '
        Me.Label73.Name = "Label73"
        Me.Label73.Location = New System.Drawing.Point(30, 216)
        Me.Label73.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox22
        '
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Location = New System.Drawing.Point(2, 217)
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        '
        'Label75
        '
        Me.Label75.Name = "Label75"
        Me.Label75.Location = New System.Drawing.Point(30, 234)
        Me.Label75.Size = New System.Drawing.Size(212, 18)
        '
        'PictureBox13
        '
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Location = New System.Drawing.Point(6, 258)
        Me.PictureBox13.Size = New System.Drawing.Size(24, 24)
        '
        'Label85
        '
        Me.Label85.Name = "Label85"
        Me.Label85.Location = New System.Drawing.Point(36, 261)
        Me.Label85.Size = New System.Drawing.Size(100, 18)
        Me.Label85.Text = "急停"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label17)
        Me.GroupBox11.Controls.Add(Me.Label1)
        Me.GroupBox11.Controls.Add(Me.Label18)
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.GroupBox11.Controls.Add(Me.Label5)
        Me.GroupBox11.Controls.Add(Me.Label26)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.Label7)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.Label8)
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Location = New System.Drawing.Point(256, 2)
        Me.GroupBox11.Size = New System.Drawing.Size(282, 222)
        Me.GroupBox11.Text = "ECU"
        Me.GroupBox11.TabStop = False
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(6, 18)
        Me.Label17.Size = New System.Drawing.Size(84, 18)
        Me.Label17.Text = "机油压力"
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(90, 18)
        Me.Label1.Size = New System.Drawing.Size(190, 18)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        '
        'Label18
        '
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(6, 38)
        Me.Label18.Size = New System.Drawing.Size(84, 18)
        Me.Label18.Text = "增压压力"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(90, 38)
        Me.Label2.Size = New System.Drawing.Size(190, 18)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        '
        'Label19
        '
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(6, 58)
        Me.Label19.Size = New System.Drawing.Size(84, 18)
        Me.Label19.Text = "冷却液温度"
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(90, 58)
        Me.Label3.Size = New System.Drawing.Size(190, 18)
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(6, 78)
        Me.Label20.Size = New System.Drawing.Size(84, 18)
        Me.Label20.Text = "燃油温度"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(90, 78)
        Me.Label4.Size = New System.Drawing.Size(190, 18)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        '
        'Label25
        '
        Me.Label25.Name = "Label25"
        Me.Label25.Location = New System.Drawing.Point(6, 98)
        Me.Label25.Size = New System.Drawing.Size(84, 18)
        Me.Label25.Text = "机油温度"
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(90, 98)
        Me.Label5.Size = New System.Drawing.Size(190, 18)
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        '
        'Label26
        '
        Me.Label26.Name = "Label26"
        Me.Label26.Location = New System.Drawing.Point(6, 118)
        Me.Label26.Size = New System.Drawing.Size(84, 18)
        Me.Label26.Text = "进气压力"
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(90, 118)
        Me.Label6.Size = New System.Drawing.Size(190, 18)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        '
        'Label43
        '
        Me.Label43.Name = "Label43"
        Me.Label43.Location = New System.Drawing.Point(6, 138)
        Me.Label43.Size = New System.Drawing.Size(84, 18)
        Me.Label43.Text = "燃油消耗率"
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(90, 138)
        Me.Label7.Size = New System.Drawing.Size(190, 18)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        '
        'Label44
        '
        Me.Label44.Name = "Label44"
        Me.Label44.Location = New System.Drawing.Point(6, 158)
        Me.Label44.Size = New System.Drawing.Size(84, 18)
        Me.Label44.Text = "累计燃油"
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(90, 158)
        Me.Label8.Size = New System.Drawing.Size(190, 18)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        '
        'Label37
        '
        Me.Label37.Name = "Label37"
        Me.Label37.Location = New System.Drawing.Point(6, 178)
        Me.Label37.Size = New System.Drawing.Size(84, 18)
        Me.Label37.Text = "发动机负载"
        '
        'Label38
        '
        Me.Label38.Name = "Label38"
        Me.Label38.Location = New System.Drawing.Point(90, 178)
        Me.Label38.Size = New System.Drawing.Size(190, 18)
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        '
        'Label39
        '
        Me.Label39.Name = "Label39"
        Me.Label39.Location = New System.Drawing.Point(6, 198)
        Me.Label39.Size = New System.Drawing.Size(84, 18)
        Me.Label39.Text = "进气温度"
        '
        'Label40
        '
        Me.Label40.Name = "Label40"
        Me.Label40.Location = New System.Drawing.Point(90, 198)
        Me.Label40.Size = New System.Drawing.Size(190, 18)
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label63)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Controls.Add(Me.Label71)
        Me.GroupBox4.Controls.Add(Me.Label72)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Location = New System.Drawing.Point(256, 226)
        Me.GroupBox4.Size = New System.Drawing.Size(282, 182)
        Me.GroupBox4.Text = "ECU (HGM95x0)"
        Me.GroupBox4.TabStop = False
        '
        'Label41
        '
        Me.Label41.Name = "Label41"
        Me.Label41.Location = New System.Drawing.Point(6, 18)
        Me.Label41.Size = New System.Drawing.Size(84, 18)
        Me.Label41.Text = "油门位置"
        '
        'Label63
        '
        Me.Label63.Name = "Label63"
        Me.Label63.Location = New System.Drawing.Point(90, 18)
        Me.Label63.Size = New System.Drawing.Size(190, 18)
        Me.Label63.ForeColor = System.Drawing.Color.Blue
        '
        'Label57
        '
        Me.Label57.Name = "Label57"
        Me.Label57.Location = New System.Drawing.Point(6, 38)
        Me.Label57.Size = New System.Drawing.Size(84, 18)
        Me.Label57.Text = "ECU电压"
        '
        'Label48
        '
        Me.Label48.Name = "Label48"
        Me.Label48.Location = New System.Drawing.Point(90, 38)
        Me.Label48.Size = New System.Drawing.Size(190, 18)
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        '
        'Label59
        '
        Me.Label59.Name = "Label59"
        Me.Label59.Location = New System.Drawing.Point(6, 58)
        Me.Label59.Size = New System.Drawing.Size(84, 18)
        Me.Label59.Text = "大气压力"
        '
        'Label58
        '
        Me.Label58.Name = "Label58"
        Me.Label58.Location = New System.Drawing.Point(90, 58)
        Me.Label58.Size = New System.Drawing.Size(190, 18)
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        '
        'Label61
        '
        Me.Label61.Name = "Label61"
        Me.Label61.Location = New System.Drawing.Point(6, 78)
        Me.Label61.Size = New System.Drawing.Size(84, 18)
        Me.Label61.Text = "燃油含水"
        '
        'Label60
        '
        Me.Label60.Name = "Label60"
        Me.Label60.Location = New System.Drawing.Point(90, 78)
        Me.Label60.Size = New System.Drawing.Size(190, 18)
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        '
        'Label62
        '
        Me.Label62.Name = "Label62"
        Me.Label62.Location = New System.Drawing.Point(6, 98)
        Me.Label62.Size = New System.Drawing.Size(84, 18)
        Me.Label62.Text = "排气温度"
        '
        'Label67
        '
        Me.Label67.Name = "Label67"
        Me.Label67.Location = New System.Drawing.Point(90, 98)
        Me.Label67.Size = New System.Drawing.Size(190, 18)
        Me.Label67.ForeColor = System.Drawing.Color.Blue
        '
        'Label64
        '
        Me.Label64.Name = "Label64"
        Me.Label64.Location = New System.Drawing.Point(6, 118)
        Me.Label64.Size = New System.Drawing.Size(84, 18)
        Me.Label64.Text = "扭矩百分比"
        '
        'Label68
        '
        Me.Label68.Name = "Label68"
        Me.Label68.Location = New System.Drawing.Point(90, 118)
        Me.Label68.Size = New System.Drawing.Size(190, 18)
        Me.Label68.ForeColor = System.Drawing.Color.Blue
        '
        'Label65
        '
        Me.Label65.Name = "Label65"
        Me.Label65.Location = New System.Drawing.Point(6, 138)
        Me.Label65.Size = New System.Drawing.Size(84, 18)
        Me.Label65.Text = "冷却液压力"
        '
        'Label70
        '
        Me.Label70.Name = "Label70"
        Me.Label70.Location = New System.Drawing.Point(90, 138)
        Me.Label70.Size = New System.Drawing.Size(190, 18)
        Me.Label70.ForeColor = System.Drawing.Color.Blue
        '
        'Label71
        '
        Me.Label71.Name = "Label71"
        Me.Label71.Location = New System.Drawing.Point(6, 158)
        Me.Label71.Size = New System.Drawing.Size(84, 18)
        Me.Label71.Text = "冷却液温度"
        '
        'Label72
        '
        Me.Label72.Name = "Label72"
        Me.Label72.Location = New System.Drawing.Point(90, 158)
        Me.Label72.Size = New System.Drawing.Size(190, 18)
        Me.Label72.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.PictureBox24)
        Me.GroupBox8.Controls.Add(Me.Label86)
        Me.GroupBox8.Controls.Add(Me.PictureBox25)
        Me.GroupBox8.Controls.Add(Me.Label87)
        Me.GroupBox8.Controls.Add(Me.Panel3)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.Button2)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Button3)
        Me.GroupBox8.Controls.Add(Me.Button4)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.Button5)
        Me.GroupBox8.Controls.Add(Me.Button6)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Button7)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.Button9)
        Me.GroupBox8.Controls.Add(Me.Button10)
        Me.GroupBox8.Controls.Add(Me.Label82)
        Me.GroupBox8.Controls.Add(Me.Button11)
        Me.GroupBox8.Controls.Add(Me.Button12)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Location = New System.Drawing.Point(256, 412)
        Me.GroupBox8.Size = New System.Drawing.Size(282, 196)
        Me.GroupBox8.Text = "输出口"
        Me.GroupBox8.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox24.Size = New System.Drawing.Size(16, 16)
        '
        'Label86
        '
        Me.Label86.Name = "Label86"
        Me.Label86.Location = New System.Drawing.Point(32, 19)
        Me.Label86.Size = New System.Drawing.Size(100, 18)
        Me.Label86.Text = "启动输出"
        '
        'PictureBox25
        '
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Location = New System.Drawing.Point(140, 20)
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        '
        'Label87
        '
        Me.Label87.Name = "Label87"
        Me.Label87.Location = New System.Drawing.Point(164, 19)
        Me.Label87.Size = New System.Drawing.Size(100, 18)
        Me.Label87.Text = "燃油输出"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox14)
        Me.Panel3.Controls.Add(Me.PictureBox15)
        Me.Panel3.Controls.Add(Me.PictureBox16)
        Me.Panel3.Controls.Add(Me.PictureBox17)
        Me.Panel3.Controls.Add(Me.PictureBox18)
        Me.Panel3.Controls.Add(Me.PictureBox19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(6, 42)
        Me.Panel3.Size = New System.Drawing.Size(20, 144)
        '
        'PictureBox14
        '
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Location = New System.Drawing.Point(2, 4)
        Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
        '
        'Label42
        '
        Me.Label42.Name = "Label42"
        Me.Label42.Location = New System.Drawing.Point(32, 45)
        Me.Label42.Size = New System.Drawing.Size(150, 18)
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.Location = New System.Drawing.Point(184, 42)
        Me.Button1.Size = New System.Drawing.Size(44, 23)
        Me.Button1.Text = "ON"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.Location = New System.Drawing.Point(230, 42)
        Me.Button2.Size = New System.Drawing.Size(44, 23)
        Me.Button2.Text = "OFF"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox15
        '
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Location = New System.Drawing.Point(2, 28)
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        '
        'Label21
        '
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(32, 69)
        Me.Label21.Size = New System.Drawing.Size(150, 18)
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        Me.Button3.Location = New System.Drawing.Point(184, 66)
        Me.Button3.Size = New System.Drawing.Size(44, 23)
        Me.Button3.Text = "ON"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Name = "Button4"
        Me.Button4.Location = New System.Drawing.Point(230, 66)
        Me.Button4.Size = New System.Drawing.Size(44, 23)
        Me.Button4.Text = "OFF"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox16
        '
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Location = New System.Drawing.Point(2, 52)
        Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
        '
        'Label22
        '
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(32, 93)
        Me.Label22.Size = New System.Drawing.Size(150, 18)
        '
        'Button5
        '
        Me.Button5.Name = "Button5"
        Me.Button5.Location = New System.Drawing.Point(184, 90)
        Me.Button5.Size = New System.Drawing.Size(44, 23)
        Me.Button5.Text = "ON"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Name = "Button6"
        Me.Button6.Location = New System.Drawing.Point(230, 90)
        Me.Button6.Size = New System.Drawing.Size(44, 23)
        Me.Button6.Text = "OFF"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox17
        '
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Location = New System.Drawing.Point(2, 76)
        Me.PictureBox17.Size = New System.Drawing.Size(16, 16)
        '
        'Label23
        '
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(32, 117)
        Me.Label23.Size = New System.Drawing.Size(150, 18)
        '
        'Button7
        '
        Me.Button7.Name = "Button7"
        Me.Button7.Location = New System.Drawing.Point(184, 114)
        Me.Button7.Size = New System.Drawing.Size(44, 23)
        Me.Button7.Text = "ON"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Name = "Button8"
        Me.Button8.Location = New System.Drawing.Point(230, 114)
        Me.Button8.Size = New System.Drawing.Size(44, 23)
        Me.Button8.Text = "OFF"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'PictureBox18
        '
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Location = New System.Drawing.Point(2, 100)
        Me.PictureBox18.Size = New System.Drawing.Size(16, 16)
        '
        'Label24
        '
        Me.Label24.Name = "Label24"
        Me.Label24.Location = New System.Drawing.Point(32, 141)
        Me.Label24.Size = New System.Drawing.Size(150, 18)
        '
        'Button9
        '
        Me.Button9.Name = "Button9"
        Me.Button9.Location = New System.Drawing.Point(184, 138)
        Me.Button9.Size = New System.Drawing.Size(44, 23)
        Me.Button9.Text = "ON"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Name = "Button10"
        Me.Button10.Location = New System.Drawing.Point(230, 138)
        Me.Button10.Size = New System.Drawing.Size(44, 23)
        Me.Button10.Text = "OFF"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'PictureBox19
        '
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Location = New System.Drawing.Point(2, 124)
        Me.PictureBox19.Size = New System.Drawing.Size(16, 16)
        '
        'Label82
        '
        Me.Label82.Name = "Label82"
        Me.Label82.Location = New System.Drawing.Point(32, 165)
        Me.Label82.Size = New System.Drawing.Size(150, 18)
        '
        'Button11
        '
        Me.Button11.Name = "Button11"
        Me.Button11.Location = New System.Drawing.Point(184, 162)
        Me.Button11.Size = New System.Drawing.Size(44, 23)
        Me.Button11.Text = "ON"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Name = "Button12"
        Me.Button12.Location = New System.Drawing.Point(230, 162)
        Me.Button12.Size = New System.Drawing.Size(44, 23)
        Me.Button12.Text = "OFF"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label132)
        Me.GroupBox5.Controls.Add(Me.Label126)
        Me.GroupBox5.Controls.Add(Me.Label133)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label134)
        Me.GroupBox5.Controls.Add(Me.Label142)
        Me.GroupBox5.Controls.Add(Me.Label135)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Label136)
        Me.GroupBox5.Controls.Add(Me.Label103)
        Me.GroupBox5.Controls.Add(Me.Label137)
        Me.GroupBox5.Controls.Add(Me.Label76)
        Me.GroupBox5.Controls.Add(Me.Label138)
        Me.GroupBox5.Controls.Add(Me.Label131)
        Me.GroupBox5.Controls.Add(Me.Label139)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Location = New System.Drawing.Point(542, 2)
        Me.GroupBox5.Size = New System.Drawing.Size(250, 182)
        Me.GroupBox5.Text = "状态"
        Me.GroupBox5.TabStop = False
        '
        'Label45
        '
        Me.Label45.Name = "Label45"
        Me.Label45.Location = New System.Drawing.Point(6, 18)
        Me.Label45.Size = New System.Drawing.Size(84, 18)
        Me.Label45.Text = "发动机状态"
        '
        'Label132
        '
        Me.Label132.Name = "Label132"
        Me.Label132.Location = New System.Drawing.Point(90, 18)
        Me.Label132.Size = New System.Drawing.Size(150, 18)
        Me.Label132.ForeColor = System.Drawing.Color.Blue
        '
        'Label126
        '
        Me.Label126.Name = "Label126"
        Me.Label126.Location = New System.Drawing.Point(6, 38)
        Me.Label126.Size = New System.Drawing.Size(84, 18)
        Me.Label126.Text = "延时"
        '
        'Label133
        '
        Me.Label133.Name = "Label133"
        Me.Label133.Location = New System.Drawing.Point(90, 38)
        Me.Label133.Size = New System.Drawing.Size(150, 18)
        Me.Label133.ForeColor = System.Drawing.Color.Blue
        '
        'Label46
        '
        Me.Label46.Name = "Label46"
        Me.Label46.Location = New System.Drawing.Point(6, 58)
        Me.Label46.Size = New System.Drawing.Size(84, 18)
        Me.Label46.Text = "远程启动状态"
        '
        'Label134
        '
        Me.Label134.Name = "Label134"
        Me.Label134.Location = New System.Drawing.Point(90, 58)
        Me.Label134.Size = New System.Drawing.Size(150, 18)
        Me.Label134.ForeColor = System.Drawing.Color.Blue
        '
        'Label142
        '
        Me.Label142.Name = "Label142"
        Me.Label142.Location = New System.Drawing.Point(6, 78)
        Me.Label142.Size = New System.Drawing.Size(84, 18)
        Me.Label142.Text = "延时"
        '
        'Label135
        '
        Me.Label135.Name = "Label135"
        Me.Label135.Location = New System.Drawing.Point(90, 78)
        Me.Label135.Size = New System.Drawing.Size(150, 18)
        Me.Label135.ForeColor = System.Drawing.Color.Blue
        '
        'Label47
        '
        Me.Label47.Name = "Label47"
        Me.Label47.Location = New System.Drawing.Point(6, 98)
        Me.Label47.Size = New System.Drawing.Size(84, 18)
        Me.Label47.Text = "ATS状态"
        '
        'Label136
        '
        Me.Label136.Name = "Label136"
        Me.Label136.Location = New System.Drawing.Point(90, 98)
        Me.Label136.Size = New System.Drawing.Size(150, 18)
        Me.Label136.ForeColor = System.Drawing.Color.Blue
        '
        'Label103
        '
        Me.Label103.Name = "Label103"
        Me.Label103.Location = New System.Drawing.Point(6, 118)
        Me.Label103.Size = New System.Drawing.Size(84, 18)
        Me.Label103.Text = "延时"
        '
        'Label137
        '
        Me.Label137.Name = "Label137"
        Me.Label137.Location = New System.Drawing.Point(90, 118)
        Me.Label137.Size = New System.Drawing.Size(150, 18)
        Me.Label137.ForeColor = System.Drawing.Color.Blue
        '
        'Label76
        '
        Me.Label76.Name = "Label76"
        Me.Label76.Location = New System.Drawing.Point(6, 138)
        Me.Label76.Size = New System.Drawing.Size(84, 18)
        Me.Label76.Text = "市电状态"
        '
        'Label138
        '
        Me.Label138.Name = "Label138"
        Me.Label138.Location = New System.Drawing.Point(90, 138)
        Me.Label138.Size = New System.Drawing.Size(150, 18)
        Me.Label138.ForeColor = System.Drawing.Color.Blue
        '
        'Label131
        '
        Me.Label131.Name = "Label131"
        Me.Label131.Location = New System.Drawing.Point(6, 158)
        Me.Label131.Size = New System.Drawing.Size(84, 18)
        Me.Label131.Text = "延时"
        '
        'Label139
        '
        Me.Label139.Name = "Label139"
        Me.Label139.Location = New System.Drawing.Point(90, 158)
        Me.Label139.Size = New System.Drawing.Size(150, 18)
        Me.Label139.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label77)
        Me.GroupBox6.Controls.Add(Me.Label91)
        Me.GroupBox6.Controls.Add(Me.Label78)
        Me.GroupBox6.Controls.Add(Me.Label92)
        Me.GroupBox6.Controls.Add(Me.Label79)
        Me.GroupBox6.Controls.Add(Me.Label96)
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Controls.Add(Me.Label97)
        Me.GroupBox6.Controls.Add(Me.Label81)
        Me.GroupBox6.Controls.Add(Me.Label99)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.Label118)
        Me.GroupBox6.Controls.Add(Me.Label84)
        Me.GroupBox6.Controls.Add(Me.Label120)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Location = New System.Drawing.Point(542, 186)
        Me.GroupBox6.Size = New System.Drawing.Size(250, 162)
        Me.GroupBox6.Text = "累计与时钟"
        Me.GroupBox6.TabStop = False
        '
        'Label77
        '
        Me.Label77.Name = "Label77"
        Me.Label77.Location = New System.Drawing.Point(6, 18)
        Me.Label77.Size = New System.Drawing.Size(84, 18)
        Me.Label77.Text = "运行时间"
        '
        'Label91
        '
        Me.Label91.Name = "Label91"
        Me.Label91.Location = New System.Drawing.Point(90, 18)
        Me.Label91.Size = New System.Drawing.Size(150, 18)
        Me.Label91.ForeColor = System.Drawing.Color.Blue
        '
        'Label78
        '
        Me.Label78.Name = "Label78"
        Me.Label78.Location = New System.Drawing.Point(6, 38)
        Me.Label78.Size = New System.Drawing.Size(84, 18)
        Me.Label78.Text = "启动次数"
        '
        'Label92
        '
        Me.Label92.Name = "Label92"
        Me.Label92.Location = New System.Drawing.Point(90, 38)
        Me.Label92.Size = New System.Drawing.Size(150, 18)
        Me.Label92.ForeColor = System.Drawing.Color.Blue
        '
        'Label79
        '
        Me.Label79.Name = "Label79"
        Me.Label79.Location = New System.Drawing.Point(6, 58)
        Me.Label79.Size = New System.Drawing.Size(84, 18)
        Me.Label79.Text = "累计电能 kWh"
        '
        'Label96
        '
        Me.Label96.Name = "Label96"
        Me.Label96.Location = New System.Drawing.Point(90, 58)
        Me.Label96.Size = New System.Drawing.Size(150, 18)
        Me.Label96.ForeColor = System.Drawing.Color.Blue
        '
        'Label80
        '
        Me.Label80.Name = "Label80"
        Me.Label80.Location = New System.Drawing.Point(6, 78)
        Me.Label80.Size = New System.Drawing.Size(84, 18)
        Me.Label80.Text = "累计电能 kvarh"
        '
        'Label97
        '
        Me.Label97.Name = "Label97"
        Me.Label97.Location = New System.Drawing.Point(90, 78)
        Me.Label97.Size = New System.Drawing.Size(150, 18)
        Me.Label97.ForeColor = System.Drawing.Color.Blue
        '
        'Label81
        '
        Me.Label81.Name = "Label81"
        Me.Label81.Location = New System.Drawing.Point(6, 98)
        Me.Label81.Size = New System.Drawing.Size(84, 18)
        Me.Label81.Text = "累计电能 kVAh"
        '
        'Label99
        '
        Me.Label99.Name = "Label99"
        Me.Label99.Location = New System.Drawing.Point(90, 98)
        Me.Label99.Size = New System.Drawing.Size(150, 18)
        Me.Label99.ForeColor = System.Drawing.Color.Blue
        '
        'Label83
        '
        Me.Label83.Name = "Label83"
        Me.Label83.Location = New System.Drawing.Point(6, 118)
        Me.Label83.Size = New System.Drawing.Size(84, 18)
        Me.Label83.Text = "日期"
        '
        'Label118
        '
        Me.Label118.Name = "Label118"
        Me.Label118.Location = New System.Drawing.Point(90, 118)
        Me.Label118.Size = New System.Drawing.Size(150, 18)
        Me.Label118.ForeColor = System.Drawing.Color.Blue
        '
        'Label84
        '
        Me.Label84.Name = "Label84"
        Me.Label84.Location = New System.Drawing.Point(6, 138)
        Me.Label84.Size = New System.Drawing.Size(84, 18)
        Me.Label84.Text = "时间"
        '
        'Label120
        '
        Me.Label120.Name = "Label120"
        Me.Label120.Location = New System.Drawing.Point(90, 138)
        Me.Label120.Size = New System.Drawing.Size(150, 18)
        Me.Label120.ForeColor = System.Drawing.Color.Blue
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.PictureBox28)
        Me.GroupBox9.Controls.Add(Me.Label88)
        Me.GroupBox9.Controls.Add(Me.PictureBox29)
        Me.GroupBox9.Controls.Add(Me.Label89)
        Me.GroupBox9.Controls.Add(Me.PictureBox27)
        Me.GroupBox9.Controls.Add(Me.Label93)
        Me.GroupBox9.Controls.Add(Me.PictureBox26)
        Me.GroupBox9.Controls.Add(Me.Label94)
        Me.GroupBox9.Controls.Add(Me.PictureBox34)
        Me.GroupBox9.Controls.Add(Me.Label95)
        Me.GroupBox9.Controls.Add(Me.PictureBox30)
        Me.GroupBox9.Controls.Add(Me.Label98)
        Me.GroupBox9.Controls.Add(Me.PictureBox31)
        Me.GroupBox9.Controls.Add(Me.Label100)
        Me.GroupBox9.Controls.Add(Me.PictureBox32)
        Me.GroupBox9.Controls.Add(Me.Label101)
        Me.GroupBox9.Controls.Add(Me.PictureBox33)
        Me.GroupBox9.Controls.Add(Me.Label102)
        Me.GroupBox9.Controls.Add(Me.PictureBox35)
        Me.GroupBox9.Controls.Add(Me.Label104)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Location = New System.Drawing.Point(542, 352)
        Me.GroupBox9.Size = New System.Drawing.Size(250, 122)
        Me.GroupBox9.Text = "指示灯"
        Me.GroupBox9.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox28.Size = New System.Drawing.Size(16, 16)
        '
        'Label88
        '
        Me.Label88.Name = "Label88"
        Me.Label88.Location = New System.Drawing.Point(30, 19)
        Me.Label88.Size = New System.Drawing.Size(90, 18)
        Me.Label88.Text = "停机模式"
        '
        'PictureBox29
        '
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox29.Size = New System.Drawing.Size(16, 16)
        '
        'Label89
        '
        Me.Label89.Name = "Label89"
        Me.Label89.Location = New System.Drawing.Point(30, 39)
        Me.Label89.Size = New System.Drawing.Size(90, 18)
        Me.Label89.Text = "手动模式"
        '
        'PictureBox27
        '
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Location = New System.Drawing.Point(8, 60)
        Me.PictureBox27.Size = New System.Drawing.Size(16, 16)
        '
        'Label93
        '
        Me.Label93.Name = "Label93"
        Me.Label93.Location = New System.Drawing.Point(30, 59)
        Me.Label93.Size = New System.Drawing.Size(90, 18)
        Me.Label93.Text = "自动模式"
        '
        'PictureBox26
        '
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Location = New System.Drawing.Point(8, 80)
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        '
        'Label94
        '
        Me.Label94.Name = "Label94"
        Me.Label94.Location = New System.Drawing.Point(30, 79)
        Me.Label94.Size = New System.Drawing.Size(90, 18)
        Me.Label94.Text = "试机模式"
        '
        'PictureBox34
        '
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Location = New System.Drawing.Point(8, 100)
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        '
        'Label95
        '
        Me.Label95.Name = "Label95"
        Me.Label95.Location = New System.Drawing.Point(30, 99)
        Me.Label95.Size = New System.Drawing.Size(90, 18)
        Me.Label95.Text = "公共报警"
        '
        'PictureBox30
        '
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Location = New System.Drawing.Point(130, 20)
        Me.PictureBox30.Size = New System.Drawing.Size(16, 16)
        '
        'Label98
        '
        Me.Label98.Name = "Label98"
        Me.Label98.Location = New System.Drawing.Point(152, 19)
        Me.Label98.Size = New System.Drawing.Size(90, 18)
        Me.Label98.Text = "发电正常"
        '
        'PictureBox31
        '
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Location = New System.Drawing.Point(130, 40)
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        '
        'Label100
        '
        Me.Label100.Name = "Label100"
        Me.Label100.Location = New System.Drawing.Point(152, 39)
        Me.Label100.Size = New System.Drawing.Size(90, 18)
        Me.Label100.Text = "发电合闸"
        '
        'PictureBox32
        '
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Location = New System.Drawing.Point(130, 60)
        Me.PictureBox32.Size = New System.Drawing.Size(16, 16)
        '
        'Label101
        '
        Me.Label101.Name = "Label101"
        Me.Label101.Location = New System.Drawing.Point(152, 59)
        Me.Label101.Size = New System.Drawing.Size(90, 18)
        Me.Label101.Text = "市电合闸"
        '
        'PictureBox33
        '
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Location = New System.Drawing.Point(130, 80)
        Me.PictureBox33.Size = New System.Drawing.Size(16, 16)
        '
        'Label102
        '
        Me.Label102.Name = "Label102"
        Me.Label102.Location = New System.Drawing.Point(152, 79)
        Me.Label102.Size = New System.Drawing.Size(90, 18)
        Me.Label102.Text = "市电正常"
        '
        'PictureBox35
        '
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Location = New System.Drawing.Point(130, 100)
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        '
        'Label104
        '
        Me.Label104.Name = "Label104"
        Me.Label104.Location = New System.Drawing.Point(152, 99)
        Me.Label104.Size = New System.Drawing.Size(90, 18)
        Me.Label104.Text = "发电运行"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ListBox1)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Location = New System.Drawing.Point(542, 478)
        Me.GroupBox10.Size = New System.Drawing.Size(250, 130)
        Me.GroupBox10.Text = "报警"
        Me.GroupBox10.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Location = New System.Drawing.Point(6, 18)
        Me.ListBox1.Size = New System.Drawing.Size(238, 104)
        Me.ListBox1.IntegralHeight = False
        '
        'Frm_实时1
        '
        Me.ClientSize = New System.Drawing.Size(796, 612)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Name = "Frm_实时1"
        Me.Text = "实时监控"
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents TmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

End Class
