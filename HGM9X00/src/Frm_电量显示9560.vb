' Shows live mains, generator and load readings on a WinForms window that refreshes from a timer.
' On load it sets a configuration-mode flag, writes captions in the language chosen by
' InitValue(1), hides voltage rows that the configured AC systems lack, and then enables the
' timer. Each tick rereads the AC systems. It then either blanks every value when a communication
' flag is set, or formats consecutive words of RealTimeData into a fixed list of value labels,
' using a parallel table of decimal counts. The label arrays are rebuilt on every call, so their
' order is the only link between a label and its data word or caption.
Imports System.Threading
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_电量显示9560
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer-created controls. Many are reached only through the arrays in MainsRows, GensRows,
    ''' ValueLabels and Linguister, so renaming or removing one means updating those arrays too.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label88 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label158 As Label
    Friend WithEvents Label162 As Label
    Friend WithEvents Label177 As Label
    Friend WithEvents Label160 As Label
    Friend WithEvents Label155 As Label
    Friend WithEvents Label167 As Label
    Friend WithEvents Label179 As Label
    Friend WithEvents Label169 As Label
    Friend WithEvents Label171 As Label
    Friend WithEvents Label147 As Label
    Friend WithEvents Label164 As Label
    Friend WithEvents Label149 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label151 As Label
    Friend WithEvents Label175 As Label
    Friend WithEvents Label153 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents label38 As Label
    Friend WithEvents label39 As Label
    Friend WithEvents label40 As Label
    Friend WithEvents label37 As Label
    Friend WithEvents label36 As Label
    Friend WithEvents label35 As Label
    Friend WithEvents Lbl_Txt6 As Label
    Friend WithEvents Lbl_Txt5 As Label
    Friend WithEvents Lbl_Txt4 As Label
    Friend WithEvents label34 As Label
    Friend WithEvents label33 As Label
    Friend WithEvents Lbl_Txt1 As Label
    Friend WithEvents label41 As Label
    Friend WithEvents Lbl_Txt3 As Label
    Friend WithEvents Lbl_Val5 As Label
    Friend WithEvents Lbl_Txt2 As Label
    Friend WithEvents label32 As Label
    ''' <summary>
    ''' Enabled only at the end of Load, so the first tick comes after captions and row visibility
    ''' are already set.
    ''' </summary>
    Friend WithEvents TmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label107 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label127 As Label
    Friend WithEvents Label129 As Label
    Friend WithEvents Label135 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents Label157 As Label
    Friend WithEvents Label159 As Label
    Friend WithEvents Label161 As Label
    Friend WithEvents Label163 As Label
    Friend WithEvents Label165 As Label
    Friend WithEvents Label166 As Label
    Friend WithEvents Label172 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents Label180 As Label
    Friend WithEvents Label181 As Label
    Friend WithEvents Label182 As Label
    Friend WithEvents Label183 As Label
    Friend WithEvents Label185 As Label
    Friend WithEvents Label187 As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents Label198 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label206 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents Label215 As Label
    Friend WithEvents Label219 As Label
    Friend WithEvents Label221 As Label
    Friend WithEvents Label222 As Label
    Friend WithEvents Label223 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label112 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label

    ''' <summary>
    ''' Wiring codes read from ModConfig(0) and ModConfig(77). They are rewritten on load and on
    ''' every tick, so a configuration change shows without reopening the form.
    ''' </summary>
    Dim MainsACSystem As UInt16
    Dim GensACSystem As UInt16

    Public RemoteContorl As Byte = 1

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Reads the configuration (for the AC systems), names the captions, shows the voltages the AC
    ''' systems have, and starts the display.
    ''' </summary>
    Private Sub Frm_电量显示9560_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set to True first on load, before any caption or value is written; nothing in this form
        ' sets it back.
        ComCmd.RModeConfig = True
        Linguister()
        ACSystemVisible()
        TmrDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' The captions in the settings' language; the units and the phase headers stay as the designer
    ''' set them.
    ''' </summary>
    Private Sub Linguister()
        ' t holds 24 captions in a fixed order: 0-4 for the group boxes, 5-11 for the row captions
        ' and 12-23 for the remaining labels. All three language arrays must keep the same order
        ' and length.
        Dim t As String()
        ' InitValue(1) picks the language: "0" gives simplified Chinese, "2" gives traditional
        ' Chinese and any other value gives English.
        If InitValue(1) = "0" Then
            t = {"市电", "发电", "总功率", "电能", "负载", "A相电压", "B相电压", "C相电压", "AB线电压", "BC线电压", "CA线电压", "频率",
                 "总有功功率", "总无功功率", "总视在功率", "总功率因数", "有功电能", "无功电能", "相", "电流", "有功功率", "无功功率", "视在功率", "功率因数"}
        ElseIf InitValue(1) = "2" Then
            t = {"市電", "發電", "總功率", "電能", "負載", "A相電壓", "B相電壓", "C相電壓", "AB線電壓", "BC線電壓", "CA線電壓", "頻率",
                 "總有功功率", "總無功功率", "總視在功率", "總功率因數", "有功電能", "無功電能", "相", "電流", "有功功率", "無功功率", "視在功率", "功率因數"}
        Else
            t = {"Mains", "Generator", "Total power", "Energy", "Load", "Phase A voltage", "Phase B voltage", "Phase C voltage", "Line AB voltage", "Line BC voltage", "Line CA voltage", "Frequency",
                 "Active power", "Reactive power", "Apparent power", "Power factor", "Active energy", "Reactive energy", "Phase", "Current", "Active power", "Reactive power", "Apparent power", "Power factor"}
        End If
        ' The box order matches t(0) to t(4): GroupBox3 mains, GroupBox1 generator, GroupBox4
        ' total power, GroupBox5 energy and GroupBox2 load.
        Dim c As Control() = {GroupBox3, GroupBox1, GroupBox4, GroupBox5, GroupBox2}
        For i As Integer = 0 To 4
            c(i).Text = t(i)
        Next
        Dim m As Label(,) = MainsRows()
        Dim g As Label(,) = GensRows()
        ' Both sources share the seven captions t(5) to t(11); column 0 of each row is the caption
        ' label.
        For i As Integer = 0 To 6
            m(i, 0).Text = t(5 + i)
            g(i, 0).Text = t(5 + i)
        Next
        ' Twelve labels take t(12) to t(23) in array order. Lbl_Txt5 comes before Lbl_Txt4, so
        ' Lbl_Txt5 gets t(15) and Lbl_Txt4 gets t(16). Adding a label here needs a matching entry
        ' in every language array, or t(12 + i) goes out of range.
        c = {Lbl_Txt1, Lbl_Txt2, Lbl_Txt3, Lbl_Txt5, Lbl_Txt4, Lbl_Txt6, Label53, Label57, Label58, Label59, Label60, Label61}
        For i As Integer = 0 To c.Length - 1
            c(i).Text = t(12 + i)
        Next
    End Sub

    ''' <summary>Caption, value and unit of the mains' UA, UB, UC, UAB, UBC, UCA and frequency.</summary>
    Private Function MainsRows() As Label(,)
        ' Columns are caption, value and unit. Row order must match VoltageShown's index i and the
        ' first seven entries of ValueLabels.
        Return {{Label1, Label8, Label15}, {Label2, Label9, Label16}, {Label3, Label10, Label17}, {Label4, Label11, Label18},
                {Label5, Label12, Label19}, {Label6, Label13, Label20}, {Label7, Label14, Label21}}
    End Function

    ''' <summary>The same rows of the generator.</summary>
    Private Function GensRows() As Label(,)
        ' Label22 to Label28 are captions, Label29 to Label31 and Label42 to Label45 are values,
        ' and Label46 to Label52 are units. The values match entries 7 to 13 of ValueLabels.
        Return {{Label22, Label29, Label46}, {Label23, Label30, Label47}, {Label24, Label31, Label48}, {Label25, Label42, Label49},
                {Label26, Label43, Label50}, {Label27, Label44, Label51}, {Label28, Label45, Label52}}
    End Function

    ''' <summary>
    ''' The AC systems from the configuration, as the live monitor reads them: the mains from
    ''' ModConfig(0), the generator from ModConfig(77). A voltage the AC system lacks is hidden.
    ''' </summary>
    Private Sub ACSystemVisible()
        MainsACSystem = ModConfig(0)
        GensACSystem = ModConfig(77)
        Dim m As Label(,) = MainsRows()
        Dim g As Label(,) = GensRows()
        ' Only rows 0 to 5 are checked, so the frequency row (index 6) always stays visible; each
        ' check sets caption, value and unit together.
        For i As Integer = 0 To 5
            For j As Integer = 0 To 2
                m(i, j).Visible = VoltageShown(MainsACSystem, i)
                g(i, j).Visible = VoltageShown(GensACSystem, i)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Whether voltage i (0 to 5: UA, UB, UC, UAB, UBC, UCA) exists in AC system sys: 0 three-phase
    ''' four-wire, all six; 1 three-phase three-wire, the line voltages; 2 two-phase three-wire, UA,
    ''' UB and UAB; 3 single-phase two-wire, UA alone.
    ''' </summary>
    Private Function VoltageShown(ByVal sys As UInt16, ByVal i As Integer) As Boolean
        ' Example: sys 2 with i 4 (UBC) matches none of 0, 1 or 3 and gives False, so that row is
        ' hidden. Codes outside 1 to 3 fall to the last branch and show every voltage.
        If sys = 1 Then
            Return i >= 3
        ElseIf sys = 2 Then
            Return i = 0 Or i = 1 Or i = 3
        ElseIf sys = 3 Then
            Return i = 0
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The value labels of the words from RealTimeData(RT_电量9560) on, in Define's order; Points
    ''' holds the decimals of each (GetMonitorValue's Point).
    ''' </summary>
    Private Function ValueLabels() As Label()
        ' Holds 33 labels: 0-6 are the mains, 7-13 the generator, then 19 more. Index i shows
        ' RealTimeData(RT_电量9560 + i), so inserting a label shifts every later word onto the wrong
        ' label.
        Return {Label8, Label9, Label10, Label11, Label12, Label13, Label14,
                Label29, Label30, Label31, Label42, Label43, Label44, Label45,
                Label62, Label63, Label64, Label65, Label66, Label67, Label68, Label69, Label70,
                Label71, Label73, Label74, Label75, Label76, Label77,
                label32, label34, label36, Lbl_Val5}
    End Function
    ''' <summary>
    ''' Must have one entry per label in ValueLabels (33); a shorter array throws in the tick loop.
    ''' The 2s at indices 6 and 13 line up with the two frequency labels, and -1 is passed unchanged
    ''' to GetMonitorValue.
    ''' </summary>
    Private ReadOnly Points() As Integer = {-1, -1, -1, -1, -1, -1, 2, -1, -1, -1, -1, -1, -1, 2,
        1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 2, 2, 2, 1, 1, 1, 2}

    ''' <summary>
    ''' Shows the electrical words of RealTimeData every tick; 7FFF and 7FFE show as "++++" and
    ''' "####". If either communication flag is set, every value shows "- - -" instead.
    ''' </summary>
    Private Sub TmrDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrDisplay.Tick
        Dim i As Integer
        Dim v As Label() = ValueLabels()

        ' Rereads the wiring codes on every tick, before any value is written.
        ACSystemVisible()

        ' On a communication fault the energy labels are blanked too. Exit Sub skips every read,
        ' so no word of RealTimeData is shown while either flag is set.
        If ComData_Err Or Com_Err Then
            For i = 0 To v.Length - 1
                v(i).Text = "- - -"
            Next i
            label38.Text = "- - -"
            label40.Text = "- - -"
            Exit Sub
        End If

        ' Label i takes the word at RT_电量9560 + i with Points(i) decimals. For example, i = 6
        ' reads RT_电量9560 + 6 with two decimals into Label14, the mains frequency.
        For i = 0 To v.Length - 1
            v(i).Text = SharedFun.GetMonitorValue(RealTimeData(RT_电量9560 + i), Points(i))
        Next i
        ' The energies as the live monitor reads them: two words each, the high word after the low
        ' word, in 0.1 kWh and 0.1 kvarh.
        label38.Text = Energy(RealTimeData(157), RealTimeData(156))
        label40.Text = Energy(RealTimeData(159), RealTimeData(158))
    End Sub

    ''' <summary>A two-word total in tenths, e.g. 12345 gives "1234.5"; the sentinels stay "++++" and "####".</summary>
    Private Function Energy(ByVal high As UInt16, ByVal low As UInt16) As String
        ' CU16toInt32 returns text, either the number or one of the two sentinels. The sentinels
        ' are returned before CInt could fail on them.
        Dim s As String = SharedFun.CU16toInt32(high, low)
        If s = "++++" Or s = "####" Then Return s
        ' Dividing by 10 gives a Double, which is formatted with one decimal; for example "-25"
        ' gives "-2.5" and "0" gives "0.0".
        Return Format(CInt(s) / 10, "0.0")
    End Function

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing True), not when
            ' called from a finaliser.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
