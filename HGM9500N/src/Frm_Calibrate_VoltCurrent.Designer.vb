<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButton_Res = New System.Windows.Forms.RadioButton()
        Me.RadBut51R = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(736, 48)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "模块信息"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(12, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "型号:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(57, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "---"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(252, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "版本:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(297, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "---"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(492, 20)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "日期:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(537, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "---"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Size = New System.Drawing.Size(760, 400)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button38)
        Me.GroupBox1.Controls.Add(Me.Button39)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 0)
        Me.GroupBox1.Size = New System.Drawing.Size(362, 396)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "传感器 1-12"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown16)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown17)
        Me.GroupBox3.Controls.Add(Me.Button17)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown18)
        Me.GroupBox3.Controls.Add(Me.Button18)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown19)
        Me.GroupBox3.Controls.Add(Me.Button19)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown20)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown21)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox3.Controls.Add(Me.Button22)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Controls.Add(Me.Button25)
        Me.GroupBox3.Controls.Add(Me.Button24)
        Me.GroupBox3.Controls.Add(Me.Button27)
        Me.GroupBox3.Controls.Add(Me.Button26)
        Me.GroupBox3.Location = New System.Drawing.Point(386, 0)
        Me.GroupBox3.Size = New System.Drawing.Size(362, 396)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "传感器 13-23"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton_Res)
        Me.Panel2.Controls.Add(Me.RadBut51R)
        Me.Panel2.Location = New System.Drawing.Point(6, 16)
        Me.Panel2.Size = New System.Drawing.Size(350, 26)
        Me.Panel2.Name = "Panel2"
        '
        'RadioButton_Res
        '
        Me.RadioButton_Res.AutoSize = True
        Me.RadioButton_Res.Location = New System.Drawing.Point(4, 4)
        Me.RadioButton_Res.Name = "RadioButton_Res"
        Me.RadioButton_Res.Text = "电阻"
        '
        'RadBut51R
        '
        Me.RadBut51R.AutoSize = True
        Me.RadBut51R.Checked = True
        Me.RadBut51R.Location = New System.Drawing.Point(120, 4)
        Me.RadBut51R.Name = "RadBut51R"
        Me.RadBut51R.Text = "51Ω"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "传感器 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(120, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "---"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Location = New System.Drawing.Point(190, 22)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown1.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(290, 21)
        Me.Button1.Size = New System.Drawing.Size(64, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "校准"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "传感器 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(120, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "---"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Location = New System.Drawing.Point(190, 49)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown2.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(290, 48)
        Me.Button2.Size = New System.Drawing.Size(64, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "校准"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "传感器 3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(120, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "---"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 2
        Me.NumericUpDown3.Location = New System.Drawing.Point(190, 76)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown3.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(290, 75)
        Me.Button3.Size = New System.Drawing.Size(64, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "校准"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "传感器 4"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(120, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "---"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 2
        Me.NumericUpDown4.Location = New System.Drawing.Point(190, 103)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown4.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(290, 102)
        Me.Button4.Size = New System.Drawing.Size(64, 23)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "校准"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "传感器 5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(120, 134)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "---"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 2
        Me.NumericUpDown5.Location = New System.Drawing.Point(190, 130)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown5.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(290, 129)
        Me.Button5.Size = New System.Drawing.Size(64, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "校准"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "传感器 6"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(120, 161)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "---"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.DecimalPlaces = 2
        Me.NumericUpDown6.Location = New System.Drawing.Point(190, 157)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown6.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(290, 156)
        Me.Button6.Size = New System.Drawing.Size(64, 23)
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "校准"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 188)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "传感器 7"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(120, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "---"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 2
        Me.NumericUpDown7.Location = New System.Drawing.Point(190, 184)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown7.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown7.Name = "NumericUpDown7"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(290, 183)
        Me.Button7.Size = New System.Drawing.Size(64, 23)
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "校准"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 215)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "传感器 8"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(120, 215)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "---"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.DecimalPlaces = 2
        Me.NumericUpDown8.Location = New System.Drawing.Point(190, 211)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown8.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(290, 210)
        Me.Button8.Size = New System.Drawing.Size(64, 23)
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "校准"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "传感器 9"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(120, 242)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "---"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.DecimalPlaces = 2
        Me.NumericUpDown9.Location = New System.Drawing.Point(190, 238)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown9.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(290, 237)
        Me.Button9.Size = New System.Drawing.Size(64, 23)
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "校准"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 269)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "传感器 10"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(120, 269)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "---"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.DecimalPlaces = 2
        Me.NumericUpDown10.Location = New System.Drawing.Point(190, 265)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown10.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(290, 264)
        Me.Button10.Size = New System.Drawing.Size(64, 23)
        Me.Button10.Name = "Button10"
        Me.Button10.Text = "校准"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 296)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "传感器 11"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(120, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "---"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.DecimalPlaces = 2
        Me.NumericUpDown11.Location = New System.Drawing.Point(190, 292)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown11.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(290, 291)
        Me.Button11.Size = New System.Drawing.Size(64, 23)
        Me.Button11.Name = "Button11"
        Me.Button11.Text = "校准"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 323)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "传感器 12"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(120, 323)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "---"
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.DecimalPlaces = 2
        Me.NumericUpDown12.Location = New System.Drawing.Point(190, 319)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {65535, 0, 0, 131072})
        Me.NumericUpDown12.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown12.Name = "NumericUpDown12"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(290, 318)
        Me.Button12.Size = New System.Drawing.Size(64, 23)
        Me.Button12.Name = "Button12"
        Me.Button12.Text = "校准"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "传感器 13"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(120, 52)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "---"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.DecimalPlaces = 1
        Me.NumericUpDown13.Location = New System.Drawing.Point(190, 48)
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown13.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown13.Name = "NumericUpDown13"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(290, 47)
        Me.Button13.Size = New System.Drawing.Size(64, 23)
        Me.Button13.Name = "Button13"
        Me.Button13.Text = "校准"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 79)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "传感器 14"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(120, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "---"
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.DecimalPlaces = 1
        Me.NumericUpDown14.Location = New System.Drawing.Point(190, 75)
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown14.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown14.Name = "NumericUpDown14"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(290, 74)
        Me.Button14.Size = New System.Drawing.Size(64, 23)
        Me.Button14.Name = "Button14"
        Me.Button14.Text = "校准"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 106)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "传感器 15"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(120, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "---"
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        Me.NumericUpDown15.Location = New System.Drawing.Point(190, 102)
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown15.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown15.Name = "NumericUpDown15"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(290, 101)
        Me.Button15.Size = New System.Drawing.Size(64, 23)
        Me.Button15.Name = "Button15"
        Me.Button15.Text = "校准"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 133)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "传感器 16"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(120, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "---"
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.DecimalPlaces = 1
        Me.NumericUpDown16.Location = New System.Drawing.Point(190, 129)
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown16.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown16.Name = "NumericUpDown16"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(290, 128)
        Me.Button16.Size = New System.Drawing.Size(64, 23)
        Me.Button16.Name = "Button16"
        Me.Button16.Text = "校准"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "传感器 17"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(120, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "---"
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DecimalPlaces = 1
        Me.NumericUpDown17.Location = New System.Drawing.Point(190, 156)
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown17.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown17.Name = "NumericUpDown17"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(290, 155)
        Me.Button17.Size = New System.Drawing.Size(64, 23)
        Me.Button17.Name = "Button17"
        Me.Button17.Text = "校准"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 187)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "传感器 18"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(120, 187)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "---"
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.DecimalPlaces = 1
        Me.NumericUpDown18.Location = New System.Drawing.Point(190, 183)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown18.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown18.Name = "NumericUpDown18"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(290, 182)
        Me.Button18.Size = New System.Drawing.Size(64, 23)
        Me.Button18.Name = "Button18"
        Me.Button18.Text = "校准"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 214)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "传感器 19"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(120, 214)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "---"
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.DecimalPlaces = 1
        Me.NumericUpDown19.Location = New System.Drawing.Point(190, 210)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown19.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown19.Name = "NumericUpDown19"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(290, 209)
        Me.Button19.Size = New System.Drawing.Size(64, 23)
        Me.Button19.Name = "Button19"
        Me.Button19.Text = "校准"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 241)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "传感器 20"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(120, 241)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "---"
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DecimalPlaces = 1
        Me.NumericUpDown20.Location = New System.Drawing.Point(190, 237)
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown20.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown20.Name = "NumericUpDown20"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(290, 236)
        Me.Button20.Size = New System.Drawing.Size(64, 23)
        Me.Button20.Name = "Button20"
        Me.Button20.Text = "校准"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(8, 268)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "传感器 21"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(120, 268)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "---"
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.DecimalPlaces = 1
        Me.NumericUpDown21.Location = New System.Drawing.Point(190, 264)
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown21.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown21.Name = "NumericUpDown21"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(290, 263)
        Me.Button21.Size = New System.Drawing.Size(64, 23)
        Me.Button21.Name = "Button21"
        Me.Button21.Text = "校准"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 295)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "传感器 22"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(120, 295)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "---"
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.DecimalPlaces = 1
        Me.NumericUpDown22.Location = New System.Drawing.Point(190, 291)
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown22.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown22.Name = "NumericUpDown22"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(290, 290)
        Me.Button22.Size = New System.Drawing.Size(64, 23)
        Me.Button22.Name = "Button22"
        Me.Button22.Text = "校准"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 322)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "传感器 23"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(120, 322)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "---"
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.DecimalPlaces = 1
        Me.NumericUpDown23.Location = New System.Drawing.Point(190, 318)
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.NumericUpDown23.Size = New System.Drawing.Size(90, 21)
        Me.NumericUpDown23.Name = "NumericUpDown23"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(290, 317)
        Me.Button23.Size = New System.Drawing.Size(64, 23)
        Me.Button23.Name = "Button23"
        Me.Button23.Text = "校准"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(8, 362)
        Me.Button38.Size = New System.Drawing.Size(85, 26)
        Me.Button38.Name = "Button38"
        Me.Button38.Text = "计算 1-12"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(100, 362)
        Me.Button39.Size = New System.Drawing.Size(85, 26)
        Me.Button39.Name = "Button39"
        Me.Button39.Text = "复位 1-12"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(8, 362)
        Me.Button25.Size = New System.Drawing.Size(85, 26)
        Me.Button25.Name = "Button25"
        Me.Button25.Text = "计算 13-15"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(95, 362)
        Me.Button24.Size = New System.Drawing.Size(85, 26)
        Me.Button24.Name = "Button24"
        Me.Button24.Text = "复位 13-15"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(182, 362)
        Me.Button27.Size = New System.Drawing.Size(85, 26)
        Me.Button27.Name = "Button27"
        Me.Button27.Text = "计算 16-23"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(269, 362)
        Me.Button26.Size = New System.Drawing.Size(85, 26)
        Me.Button26.Name = "Button26"
        Me.Button26.Text = "复位 16-23"
        '
        'Frm_Calibrate_VoltCurrent
        '
        Me.ClientSize = New System.Drawing.Size(760, 462)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_Calibrate_VoltCurrent"
        Me.Text = "电压电流校准"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
End Class
