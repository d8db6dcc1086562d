Imports NorleNix.Common

''' <summary>
''' Edits a contact: its polarity and the operands of its kind. The caller sets EditNode and shows
''' the form modally; OK writes into the node and returns DialogResult.OK.
''' </summary>
Public Class Frm_PLC_Condition
    ''' <summary>
    ''' The contact being edited, which the caller must set before showing the form. Load reads
    ''' every operand from it and OK writes them back into it, so Cancel leaves the node unchanged.
    ''' </summary>
    Public EditNode As PLC_Condition_Node

    Private Sub Frm_PLC_Condition_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim t As Enum_NodeConditionType = EditNode.NodeConditionType
        Linguister()
        Pic1.Image = EditNode.PicNode.Image
        Lbl_Type.Text = LangStr(Str_ConditionType_C, Str_ConditionType_TW, Str_ConditionType_E, t)
        ' Linguister has already run, so for every kind but Time the index label shows the kind's
        ' name over its "Hour" text. A Time keeps "Hour" because NodeIndex is the hour.
        If t <> Enum_NodeConditionType.Time Then Lbl_Index.Text = Lbl_Type.Text
        AddComboItem(Cbo_Polarity, Str_Polarity_C, Str_Polarity_TW, Str_Polarity_E)
        Cbo_Polarity.SelectedIndex = EditNode.NodePolarity

        ' Kinds with a list pick from it; a parameter address is typed; a year has no operand here.
        Dim items As String() = PLC_Condition_Node.IndexItems(t)
        Cbo_Index.Items.Clear()
        Cbo_Index.Items.AddRange(items)
        ' For a kind with a list, NodeIndex is a position in that list and must lie within it.
        ' Flag 3, for example, is stored as 2 and selects the item "3".
        If items.Length > 0 Then
            Cbo_Index.DropDownStyle = ComboBoxStyle.DropDownList
            Cbo_Index.SelectedIndex = EditNode.NodeIndex
        Else
            ' With an empty list (a parameter address or a year), the index is typed as text.
            ' Parameter address 1500 shows "1500".
            Cbo_Index.DropDownStyle = ComboBoxStyle.DropDown
            Cbo_Index.Text = EditNode.NodeIndex
        End If
        Lbl_Index.Visible = t <> Enum_NodeConditionType.Year
        Cbo_Index.Visible = Lbl_Index.Visible

        Cbo_Compare.Items.Clear()
        Cbo_Compare.Items.AddRange(Str_Compare)
        Cbo_Compare.SelectedIndex = EditNode.NodeCompare
        ' The bounds are set before Value is assigned, because a value outside them would be
        ' rejected. A Time compares minutes, so 8:30 keeps 30 here.
        If t = Enum_NodeConditionType.Time Then
            Nud_Value.Minimum = 0
            Nud_Value.Maximum = 59
        Else
            Nud_Value.Minimum = Integer.MinValue
            Nud_Value.Maximum = Integer.MaxValue
        End If
        Nud_Value.Value = EditNode.NodeValue
        ' The compare box and the value box are shown only for the kinds that Compares accepts.
        Lbl_Compare.Visible = PLC_Condition_Node.Compares(t)
        Cbo_Compare.Visible = Lbl_Compare.Visible
        Nud_Value.Visible = Lbl_Compare.Visible
    End Sub

    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        EditNode.NodePolarity = Cbo_Polarity.SelectedIndex
        ' The box's style, set in Load, records whether the operand came from a list or was typed.
        ' Val reads a typed "1500" as 1500 and text that is not a number as 0.
        If Cbo_Index.DropDownStyle = ComboBoxStyle.DropDownList Then
            EditNode.NodeIndex = Cbo_Index.SelectedIndex
        Else
            EditNode.NodeIndex = Val(Cbo_Index.Text)
        End If
        EditNode.NodeCompare = Cbo_Compare.SelectedIndex
        EditNode.NodeValue = Nud_Value.Value
        ' The contact's caption is refreshed here, so the rung shows the new operands.
        EditNode.SetCaption()
        ' Setting DialogResult ends ShowDialog with OK. The drop handler keeps a new contact only
        ' on OK.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Linguister()
        If Language = _Language.CN Then
            Me.Text = "条件"
            Lbl_Polarity.Text = "触点"
            Lbl_Index.Text = "小时"
            Lbl_Compare.Text = "比较"
            Btn_OK.Text = "确定"
            Btn_Cancel.Text = "取消"
        ElseIf Language = _Language.TW Then
            Me.Text = "條件"
            Lbl_Polarity.Text = "觸點"
            Lbl_Index.Text = "小時"
            Lbl_Compare.Text = "比較"
            Btn_OK.Text = "確定"
            Btn_Cancel.Text = "取消"
        Else
            Me.Text = "Condition"
            Lbl_Polarity.Text = "Contact"
            Lbl_Index.Text = "Hour"
            Lbl_Compare.Text = "Compare"
            Btn_OK.Text = "OK"
            Btn_Cancel.Text = "Cancel"
        End If
    End Sub
End Class
