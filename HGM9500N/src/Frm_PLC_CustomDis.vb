Imports NorleNix

Public Class Frm_PLC_CustomDis
    ''' <summary>
    ''' Holds the 40 per-entry panels; position i in this array owns the 42-entry record that starts
    ''' at i * 42 in PLC_CustomDis_Data.
    ''' </summary>
    Private UC_Funs() As UC_PLC_CustomDis
  
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Closes without calling WriteValue, so edits made in the panels never reach
        ' PLC_CustomDis_Data.
        Me.Close()
    End Sub
    Private Sub Frm_PLC_CustomDis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim I As Integer
        ' The order is deliberate: the first row runs 1 to 10 ascending, but each later row runs
        ' 20 down to 11, 30 down to 21, and 40 down to 31. So array position 10 is
        ' UC_PLC_CustomDis20, and it is the panel captioned "Custom Display 11".
        UC_Funs = New UC_PLC_CustomDis() {UC_PLC_CustomDis1, UC_PLC_CustomDis2, UC_PLC_CustomDis3, UC_PLC_CustomDis4, _
                                          UC_PLC_CustomDis5, UC_PLC_CustomDis6, UC_PLC_CustomDis7, UC_PLC_CustomDis8, _
                                          UC_PLC_CustomDis9, UC_PLC_CustomDis10, UC_PLC_CustomDis20, UC_PLC_CustomDis19, _
                                          UC_PLC_CustomDis18, UC_PLC_CustomDis17, UC_PLC_CustomDis16, UC_PLC_CustomDis15, _
                                          UC_PLC_CustomDis14, UC_PLC_CustomDis13, UC_PLC_CustomDis12, UC_PLC_CustomDis11, _
                                          UC_PLC_CustomDis30, UC_PLC_CustomDis29, UC_PLC_CustomDis28, UC_PLC_CustomDis27, _
                                          UC_PLC_CustomDis26, UC_PLC_CustomDis25, UC_PLC_CustomDis24, UC_PLC_CustomDis23, _
                                          UC_PLC_CustomDis22, UC_PLC_CustomDis21, UC_PLC_CustomDis40, UC_PLC_CustomDis39, _
                                          UC_PLC_CustomDis38, UC_PLC_CustomDis37, UC_PLC_CustomDis36, UC_PLC_CustomDis35, _
                                          UC_PLC_CustomDis34, UC_PLC_CustomDis33, UC_PLC_CustomDis32, UC_PLC_CustomDis31 _
                                          }
        ' Clearing before AddRange keeps the list from doubling. The item order must match the
        ' indices stored in the data, because ReadValue and WriteValue exchange SelectedIndex
        ' values and not text.
        For I = 0 To UC_Funs.Length - 1
            If Common.Language = Common._Language.简体中文 Then
                UC_Funs(I).ComboBox1.Items.Clear()
                UC_Funs(I).ComboBox1.Items.AddRange(PLC_Define.CustomDis_C)
                ' The caption number is array position plus one, not the number in the control's
                ' name.
                UC_Funs(I).CheckBox1.Text = "自定义显示 " & (I + 1)
                UC_Funs(I).Label1.Text = "数据类型"
            ElseIf Common.Language = Common._Language.繁體中文 Then
                UC_Funs(I).ComboBox1.Items.Clear()
                UC_Funs(I).ComboBox1.Items.AddRange(PLC_Define.CustomDis_TW)
                UC_Funs(I).CheckBox1.Text = "自定義顯示 " & (I + 1)
                UC_Funs(I).Label1.Text = "數據類型"
            Else
                UC_Funs(I).ComboBox1.Items.Clear()
                UC_Funs(I).ComboBox1.Items.AddRange(PLC_Define.CustomDis_E)
                UC_Funs(I).CheckBox1.Text = "Custom Display " & (I + 1)
                UC_Funs(I).Label1.Text = "Data Type"
            End If
        Next I
        ' The tab captions assume ten panels per tab, in the array order set above.
        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "自定义显示"
            Me.TabPage1.Text = "自定义显示1-10"
            Me.TabPage2.Text = "自定义显示11-20"
            Me.TabPage3.Text = "自定义显示21-30"
            Me.TabPage4.Text = "自定义显示31-40"
            Me.Button1.Text = "确定"
            Me.Button2.Text = "取消"
        ElseIf Common.Language = Common._Language.繁體中文 Then
            Me.Text = "自定義顯示"
            Me.TabPage1.Text = "自定義顯示1-10"
            Me.TabPage2.Text = "自定義顯示11-20"
            Me.TabPage3.Text = "自定義顯示21-30"
            Me.TabPage4.Text = "自定義顯示31-40"
            Me.Button1.Text = "確定"
            Me.Button2.Text = "取消"
        Else
            Me.Text = "Custom Display"
            Me.TabPage1.Text = "Custom Display 1-10"
            Me.TabPage2.Text = "Custom Display 11-20"
            Me.TabPage3.Text = "Custom Display 21-30"
            Me.TabPage4.Text = "Custom Display 31-40"
            Me.Button1.Text = "OK"
            Me.Button2.Text = "Cancel"
        End If
       
        ' Runs last so every ComboBox1 is already filled. Setting SelectedIndex on an empty list
        ' is out of range in WinForms.
        ReadValue()
    End Sub
    ''' <summary>
    ''' Record layout per panel is: 0 is the enable flag, 1 is ComboBox1, 2 is ComboBox3, 3 to 9 are
    ''' the unit text (7 entries), 10 is ComboBox2, and 11 to 41 are the display text (31 entries).
    ''' For example, panel i = 1 starts at 42, with its unit at 45 and its text at 53.
    ''' </summary>
    Private Sub ReadValue()
        Dim i As Integer = 0, j As Integer = 0

        Dim mystring As String = ""

        For i = 0 To UC_Funs.Length - 1
            ' Only a stored 1 checks the box; any other value leaves it unchecked.
            UC_Funs(i).CheckBox1.Checked = IIf(PLC_CustomDis_Data(i * 42) = 1, True, False)
            ' Stored indices must be within each list's item count or -1, which clears the
            ' selection.
            UC_Funs(i).ComboBox1.SelectedIndex = PLC_CustomDis_Data(i * 42 + 1)
            UC_Funs(i).ComboBox3.SelectedIndex = PLC_CustomDis_Data(i * 42 + 2)
            UC_Funs(i).ComboBox2.SelectedIndex = PLC_CustomDis_Data(i * 42 + 10)
            mystring = stringFromConfig_PLC(i * 42 + 3, PLC_CustomDis_Data, 7)
            ' A blank or all-space unit shows the localized hint in gray instead of an empty box.
            ' WriteValue recognizes that hint and stores it as empty.
            If Len(Trim(mystring)) = 0 Then
                UC_Funs(i).TextBox1.Text = Info(ParaSet_9500N.info_Text.单位)
                UC_Funs(i).TextBox1.ForeColor = System.Drawing.Color.FromArgb(124, 124, 124)
            Else
                UC_Funs(i).TextBox1.Text = Trim(mystring)
                UC_Funs(i).TextBox1.ForeColor = System.Drawing.Color.Black
            End If

            mystring = stringFromConfig_PLC(i * 42 + 11, PLC_CustomDis_Data, 31)
            If Len(Trim(mystring)) = 0 Then
                UC_Funs(i).TextBox2.Text = Info(ParaSet_9500N.info_Text.输入显示内容)
                UC_Funs(i).TextBox2.ForeColor = System.Drawing.Color.FromArgb(124, 124, 124)
            Else
                UC_Funs(i).TextBox2.Text = Trim(mystring)
                UC_Funs(i).TextBox2.ForeColor = System.Drawing.Color.Black
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Mirrors ReadValue with the same offsets, copying every panel back into PLC_CustomDis_Data.
    ''' </summary>
    Private Sub WriteValue()
        Dim i As Integer = 0, j As Integer = 0
        For i = 0 To UC_Funs.Length - 1
            PLC_CustomDis_Data(i * 42) = IIf(UC_Funs(i).CheckBox1.Checked = True, 1, 0)
            ' A combo with nothing selected stores -1.
            PLC_CustomDis_Data(i * 42 + 1) = UC_Funs(i).ComboBox1.SelectedIndex
            PLC_CustomDis_Data(i * 42 + 2) = UC_Funs(i).ComboBox3.SelectedIndex
            PLC_CustomDis_Data(i * 42 + 10) = UC_Funs(i).ComboBox2.SelectedIndex
            ' Text equal to the gray hint is saved as empty. This means a user who types exactly
            ' the hint text also gets an empty unit.
            If UC_Funs(i).TextBox1.Text = "" Or UC_Funs(i).TextBox1.Text = Info(ParaSet_9500N.info_Text.单位) Then
                string2Config_PLC("", i * 42 + 3, PLC_CustomDis_Data, 7)
            Else
                string2Config_PLC(UC_Funs(i).TextBox1.Text, i * 42 + 3, PLC_CustomDis_Data, 7)

            End If
            ' Same rule as the unit field, applied to the 31-entry display text at offset 11.
            If UC_Funs(i).TextBox2.Text = "" Or UC_Funs(i).TextBox2.Text = Info(ParaSet_9500N.info_Text.输入显示内容) Then
                string2Config_PLC("", i * 42 + 11, PLC_CustomDis_Data, 31)
            Else
                string2Config_PLC(UC_Funs(i).TextBox2.Text, i * 42 + 11, PLC_CustomDis_Data, 31)

            End If
        Next i
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Only the OK path commits the panels to PLC_CustomDis_Data before closing.
        WriteValue()
        Me.Close()
    End Sub
End Class
