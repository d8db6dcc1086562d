' Provides a modal dialog for editing the output action of a PLC logic node that the caller hands
' over in EditNode. On load it localizes every caption, fills the action-type list, and builds
' seven alarm-category submenus from PLC_Define.PLCAlarmStr. It then selects the node's current
' type, which fires the selection handler that shows the matching input panel and copies the
' node's stored number into it. The node is written only when OK is pressed: the chosen type, the
' edited number and a caption for the node's LblTop label are stored back, and DialogResult closes
' the dialog. Cancel closes it without touching EditNode, because no other handler writes to the
' node.
Imports NorleNix

Public Class Frm_PLC_OUT

    ''' <summary>
    ''' Node being edited, owned by the caller. It must be assigned before the form loads, because
    ''' Load and the selection handler read it at once. Its fields change only in Btn_OK_Click.
    ''' </summary>
    Public EditNode As PLC_OUT_Node


    ''' <summary>
    ''' Builds the language-dependent UI first and only then restores the node's type.
    ''' Common.Language picks simplified Chinese (CN), traditional Chinese (TW), or English for
    ''' every other value. The same branch chooses which PLC_Define list of type names fills the
    ''' combo.
    ''' </summary>
    Private Sub Frm_PLC_OUT_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combo is emptied so its index becomes -1. Any valid type assigned later is then a
        ' real change, so the selection handler always runs once on load.
        Cbo_ActionType.Items.Clear()


        If Common.Language = Common._Language.CN Then
            Cbo_ActionType.Items.AddRange(PLC_Define.Str_OUTType_C)
            Me.Text = "结果"
            Lbl_ConditionType.Text = "结果类型"
            Lbl_Value1.Text = "报警"
            Btn_OK.Text = "确定"
            Btn_Cancel.Text = "取消"
            TSPShutdown.Text = "停机报警"
            TSPTripAndShowndown.Text = "跳闸停机"
            TSPTrip.Text = "跳闸"
            TSPSafetyStop.Text = "安全跳闸停机"
            TSPSafetyTrip.Text = "安全跳闸"
            TSPBlock.Text = "闭锁"
            TSPWarning.Text = "警告"
            Label1.Text = "值"
        ElseIf Common.Language = Common._Language.TW Then
            Cbo_ActionType.Items.AddRange(PLC_Define.Str_OUTType_TW)
            Me.Text = "結果"
            Lbl_ConditionType.Text = "結果類型"
            Lbl_Value1.Text = "報警"
            Btn_OK.Text = "確定"
            Btn_Cancel.Text = "取消"
            TSPShutdown.Text = "停機報警"
            TSPTripAndShowndown.Text = "跳閘停機"
            TSPTrip.Text = "跳閘"
            TSPSafetyStop.Text = "安全跳閘停機"
            TSPSafetyTrip.Text = "安全跳閘"
            TSPBlock.Text = "閉鎖"
            TSPWarning.Text = "警告"
            Label1.Text = "值"
        Else
            Cbo_ActionType.Items.AddRange(PLC_Define.Str_OUTType_E)
            Me.Text = "Action"
            Lbl_ConditionType.Text = "Action type"
            Lbl_Value1.Text = "Value"
            Btn_OK.Text = "OK"
            Btn_Cancel.Text = "Cancel"
            TSPShutdown.Text = "Shutdown"
            TSPTripAndShowndown.Text = "Trip and Stop"
            TSPTrip.Text = "Trip"
            TSPSafetyStop.Text = "Safety Stop"
            TSPSafetyTrip.Text = "Safety Trip"
            TSPBlock.Text = "Block"
            TSPWarning.Text = "Warning"
            Label1.Text = "Value"
        End If

        ' This assignment must follow the AddRange above, or the index would be out of range. It
        ' raises SelectedIndexChanged, which loads EditNode's values into the panels. Example:
        ' OUTType 4 moves the index from -1 to 4 and shows the counter panel with CounterValue +
        ' 1. The index is treated as a PLC_OUT_TYPE value, so the combo's item order must match
        ' that enumeration.
        Cbo_ActionType.SelectedIndex = EditNode.OUTType

        Dim ToolStripMenuItList0 As New List(Of ToolStripMenuItem)
        ' Category 0 of the alarm table fills the Shutdown submenu. Entries whose text contains
        ' "Reserved" or "保留" are skipped, so unused slots are never offered. Each menu item keeps
        ' the entry's Key in Tag, and that key later becomes EditNode.AlarmValue.
        For Each item In PLC_Define.PLCAlarmStr(0)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList0.Add(toolstipitem)
            End If

        Next
        ' Clearing before AddRange drops any items the submenu already held, so only the filtered
        ' list remains.
        TSPShutdown.DropDownItems.Clear()
        TSPShutdown.DropDownItems.AddRange(ToolStripMenuItList0.ToArray())

        Dim ToolStripMenuItList1 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Same filter-and-tag pattern as category 0, applied here to category 1 for the Trip and
        ' Stop submenu.
        For Each item In PLC_Define.PLCAlarmStr(1)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList1.Add(toolstipitem)
            End If
        Next
        TSPTripAndShowndown.DropDownItems.Clear()
        TSPTripAndShowndown.DropDownItems.AddRange(ToolStripMenuItList1.ToArray())

        Dim ToolStripMenuItList2 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Category 2 feeds the Trip submenu.
        For Each item In PLC_Define.PLCAlarmStr(2)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList2.Add(toolstipitem)
            End If
        Next
        TSPTrip.DropDownItems.Clear()
        TSPTrip.DropDownItems.AddRange(ToolStripMenuItList2.ToArray())

        Dim ToolStripMenuItList3 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Category 3 feeds the Safety Stop submenu.
        For Each item In PLC_Define.PLCAlarmStr(3)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList3.Add(toolstipitem)
            End If
        Next
        TSPSafetyStop.DropDownItems.Clear()
        TSPSafetyStop.DropDownItems.AddRange(ToolStripMenuItList3.ToArray())

        Dim ToolStripMenuItList4 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Category 4 feeds the Safety Trip submenu.
        For Each item In PLC_Define.PLCAlarmStr(4)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList4.Add(toolstipitem)
            End If
        Next
        TSPSafetyTrip.DropDownItems.Clear()
        TSPSafetyTrip.DropDownItems.AddRange(ToolStripMenuItList4.ToArray())

        Dim ToolStripMenuItList5 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Category 5 feeds the Block submenu.
        For Each item In PLC_Define.PLCAlarmStr(5)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList5.Add(toolstipitem)
            End If
        Next
        TSPBlock.DropDownItems.Clear()
        TSPBlock.DropDownItems.AddRange(ToolStripMenuItList5.ToArray())

        Dim ToolStripMenuItList6 As New List(Of ToolStripMenuItem) ' 此处假定一定有项目
        ' Category 6 feeds the Warning submenu, the last of the seven categories.
        For Each item In PLC_Define.PLCAlarmStr(6)
            If Not (item.Value.Contains("Reserved") Or item.Value.Contains("保留")) Then
                Dim toolstipitem As New ToolStripMenuItem(item.Value)
                toolstipitem.Tag = item.Key
                ToolStripMenuItList6.Add(toolstipitem)
            End If
        Next
        TSPWarning.DropDownItems.Clear()
        TSPWarning.DropDownItems.AddRange(ToolStripMenuItList6.ToArray())
    End Sub

    ''' <summary>
    ''' Changes which inputs are visible to suit the selected action type and fills them from
    ''' EditNode. It only reads the node, so switching types back and forth never alters stored
    ''' data.
    ''' </summary>
    Private Sub Cbo_ActionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cbo_ActionType.SelectedIndexChanged
        ' Hidden by default so that only the parameter-passing branch shows this second numeric
        ' panel.
        Panel1.Visible = False
        Select Case Cbo_ActionType.SelectedIndex
            Case PLC_OUT_TYPE.SetFlag
                Pic1.Image = My.Resources.SetFlag
                ' Flags are zero-based in the node but shown one-based. The range 1–40 therefore
                ' maps to stored FlagValue 0–39. Minimum and Maximum are set before Value so the
                ' range check uses the new bounds, for example after the 0–65535 parameter range
                ' was active. A stored value outside the range would make the Value assignment
                ' throw.
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 40
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "标志"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "標誌"
                Else
                    Lbl_Counter.Text = "Flag#"
                End If
                ' Example: FlagValue 4 shows as Flag# 5.
                Nud_Counter.Value = EditNode.FlagValue + 1
            ' Reset, toggle and drive flag share FlagValue and the 1–40 range with set flag; only
            ' the picture differs.
            Case PLC_OUT_TYPE.ResetFlag
                Pic1.Image = My.Resources.ResetFlag
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 40
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "标志"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "標誌"
                Else
                    Lbl_Counter.Text = "Flag#"
                End If
                Nud_Counter.Value = EditNode.FlagValue + 1
            Case PLC_OUT_TYPE.ToggleFlag
                Pic1.Image = My.Resources.ToggleFlag
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 40
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "标志"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "標誌"
                Else
                    Lbl_Counter.Text = "Flag#"
                End If
                Nud_Counter.Value = EditNode.FlagValue + 1
            Case PLC_OUT_TYPE.DriveFlag
                Pic1.Image = My.Resources.DriveFlag
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 40
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "标志"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "標誌"
                Else
                    Lbl_Counter.Text = "Flag#"
                End If
                Nud_Counter.Value = EditNode.FlagValue + 1
            ' Counters use the range 1–20, so CounterValue is expected to be 0–19 and is shown one
            ' higher.
            Case PLC_OUT_TYPE.IncrementCounter
                Pic1.Image = My.Resources.IncrementCounter
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "计数器"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "計數器"
                Else
                    Lbl_Counter.Text = "Counter#"
                End If
                Nud_Counter.Value = EditNode.CounterValue + 1
            ' Same counter field and range as increment; only the picture differs.
            Case PLC_OUT_TYPE.DecrementCounter
                Pic1.Image = My.Resources.DecrementCounter
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "计数器"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "計數器"
                Else
                    Lbl_Counter.Text = "Counter#"
                End If
                Nud_Counter.Value = EditNode.CounterValue + 1
            ' Also uses CounterValue with the same +1 display shift.
            Case PLC_OUT_TYPE.ResetCounter
                Pic1.Image = My.Resources.ResetCounter
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "计数器"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "計數器"
                Else
                    Lbl_Counter.Text = "Counter#"
                End If
                Nud_Counter.Value = EditNode.CounterValue + 1
            ' The delay timer number is kept in TimerValue, zero-based, and shown as 1–20.
            Case PLC_OUT_TYPE.Delay
                Pic1.Image = My.Resources.Delay
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "定时器"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "定時器"
                Else
                    Lbl_Counter.Text = "Timer#"
                End If
                Nud_Counter.Value = EditNode.TimerValue + 1
            ' Function number is kept in FunValue, zero-based, and shown as 1–20.
            Case PLC_OUT_TYPE.FunctionCall
                Pic1.Image = My.Resources.TriggerFunction
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "功能函数"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "功能函數"
                Else
                    Lbl_Counter.Text = "Function#"
                End If
                Nud_Counter.Value = EditNode.FunValue + 1
            ' Switches from the numeric panel to the alarm picker. The box text comes from
            ' PLC_Define.GetAlarmValue for the stored number, and Tag keeps that number. If the
            ' user picks nothing, OK writes the same AlarmValue back.
            Case PLC_OUT_TYPE.ResetAlarm
                Pic1.Image = My.Resources.ResetAlarm

                Pnl_Counter.Visible = False
                Panel2.Visible = True
                cboAlarm.Text = PLC_Define.GetAlarmValue(EditNode.AlarmValue)
                cboAlarm.Tag = EditNode.AlarmValue
            ' Parameter passing is the one type not shifted by one. The address and the value are
            ' both shown and stored as-is within 0–65535, and the second numeric box is revealed
            ' for the value.
            Case PLC_OUT_TYPE.传参
                Pic1.Image = My.Resources.para
                Nud_Counter.Minimum = 0
                Nud_Counter.Maximum = 65535

                NumericUpDown1.Minimum = 0
                NumericUpDown1.Maximum = 65535
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                Panel1.Visible = True
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "地址"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "地址"
                Else
                    Lbl_Counter.Text = "Address"
                End If
                ' Both bounds were just widened to 0–65535, so any ParaAddress or ParaValue in
                ' that range can be assigned.
                Nud_Counter.Value = EditNode.ParaAddress
                NumericUpDown1.Value = EditNode.ParaValue
            ' The cycle timer shares TimerValue with the plain delay, so a node keeps its timer
            ' number when switched between the two.
            Case PLC_OUT_TYPE.ZQDelay
                Pic1.Image = My.Resources.zqtimer
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "周期定时器"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "周期定時器"
                Else
                    Lbl_Counter.Text = "Cycle Timer#"
                End If
                Nud_Counter.Value = EditNode.TimerValue + 1
            ' This type reuses CounterValue and the 1–20 display range for its (T) parameter
            ' number.
            Case PLC_OUT_TYPE.comm
                Pic1.Image = My.Resources.commt
                Nud_Counter.Minimum = 1
                Nud_Counter.Maximum = 20
                Pnl_Counter.Visible = True
                Panel2.Visible = False
                If Common.Language = Common._Language.CN Then
                    Lbl_Counter.Text = "发送参数(T)"
                ElseIf Common.Language = Common._Language.TW Then
                    Lbl_Counter.Text = "發送參數(T)"
                Else
                    Lbl_Counter.Text = "Parameter(T)"
                End If
                Nud_Counter.Value = EditNode.CounterValue + 1
        End Select
    End Sub

    ''' <summary>
    ''' Writes the dialog's inputs into EditNode and closes with OK. Only the fields that belong to
    ''' the chosen type are written; the node's other fields keep their earlier values.
    ''' </summary>
    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        ' The combo index is stored directly as the type code, which relies on the item order
        ' matching PLC_OUT_TYPE.
        EditNode.OUTType = Cbo_ActionType.SelectedIndex
        Select Case Cbo_ActionType.SelectedIndex
            Case PLC_OUT_TYPE.SetFlag, PLC_OUT_TYPE.ResetFlag, PLC_OUT_TYPE.ToggleFlag, PLC_OUT_TYPE.DriveFlag
                ' Undoes the +1 display shift. Example: Flag# 5 stores FlagValue 4, and LblTop
                ' reads "Flag# 5" in English.
                EditNode.FlagValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
            Case PLC_OUT_TYPE.IncrementCounter, PLC_OUT_TYPE.DecrementCounter, PLC_OUT_TYPE.ResetCounter
                ' All three counter actions store CounterValue the same way and label the node
                ' with the one-based number.
                EditNode.CounterValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
            Case PLC_OUT_TYPE.Delay
                ' The delay stores its zero-based timer number in TimerValue.
                EditNode.TimerValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
            Case PLC_OUT_TYPE.FunctionCall
                ' The function call stores its zero-based number in FunValue.
                EditNode.FunValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
            Case PLC_OUT_TYPE.ResetAlarm
                ' Tag holds either a menu item's key set by a submenu click or the AlarmValue put
                ' there on load. LblTop shows the alarm's text.
                EditNode.AlarmValue = CInt(cboAlarm.Tag)
                EditNode.LblTop.Text = cboAlarm.Text
            Case PLC_OUT_TYPE.传参
                EditNode.ParaAddress = Nud_Counter.Value
                EditNode.ParaValue = NumericUpDown1.Value
                ' No shift is applied. Address 100 with value 25 stores those numbers and labels
                ' the node "P100->25".
                EditNode.LblTop.Text = "P" & Nud_Counter.Value & "->" & NumericUpDown1.Value
            Case PLC_OUT_TYPE.ZQDelay
                ' Writes the same TimerValue field as the plain delay.
                EditNode.TimerValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
            Case PLC_OUT_TYPE.comm
                ' Writes CounterValue, matching how the selection handler loaded it.
                EditNode.CounterValue = Nud_Counter.Value - 1
                EditNode.LblTop.Text = Lbl_Counter.Text & " " & Nud_Counter.Value
        End Select

        ' Setting DialogResult on a dialog shown with ShowDialog closes it and tells the caller
        ' the node was updated.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Closes without writing anything, so EditNode keeps the values it had before the dialog
        ' opened.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cboAlarm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboAlarm.KeyPress
        ' Setting Handled to False lets typed keys reach the alarm box normally.
        e.Handled = False
    End Sub

    Private Sub cboAlarm_MouseClick(sender As Object, e As MouseEventArgs) Handles cboAlarm.MouseClick
        ' Opens the alarm category menu just below the alarm box. X comes from the form's screen
        ' position plus the click offset; Y comes from the form's position plus the box's bottom
        ' edge. Fixed pixel offsets are added to both.
        ContextMenuStrip1.Show(MyBase.Location.X + e.X + 50, MyBase.Location.Y + cboAlarm.Top + cboAlarm.Height + 62)
    End Sub
    ''' <summary>
    ''' Each of the seven category handlers below does the same thing. It copies the clicked alarm's
    ''' text for display and its key into Tag, which Btn_OK_Click converts with CInt into
    ''' AlarmValue.
    ''' </summary>
    Private Sub TSPShutdown_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPShutdown.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub
    ''' <summary>
    ''' Same copy of text and key for the Trip and Stop category.
    ''' </summary>
    Private Sub TSPTripAndShowndown_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPTripAndShowndown.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub

    ''' <summary>
    ''' Same copy for the Trip category.
    ''' </summary>
    Private Sub TSPTrip_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPTrip.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub

    ''' <summary>
    ''' Same copy for the Safety Stop category.
    ''' </summary>
    Private Sub TSPSafetyStop_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPSafetyStop.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub

    ''' <summary>
    ''' Same copy for the Safety Trip category.
    ''' </summary>
    Private Sub TSPSafetyTrip_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPSafetyTrip.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub

    ''' <summary>
    ''' Same copy for the Block category.
    ''' </summary>
    Private Sub TSPBlock_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPBlock.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub

    ''' <summary>
    ''' Same copy for the Warning category, the last of the seven submenus built in Load.
    ''' </summary>
    Private Sub TSPWarning_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSPWarning.DropDownItemClicked
        cboAlarm.Text = e.ClickedItem.Text
        cboAlarm.Tag = e.ClickedItem.Tag
    End Sub
End Class
