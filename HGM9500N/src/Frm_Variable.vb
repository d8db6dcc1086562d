' Edits one computed variable in a dialog: a target name from X1 to X40, an operator, and two
' operands x and y. Each operand may be another variable, a constant, a measure, a parameter
' address or a communication item. Load copies PLC_Variable.CurrentVar into the controls, setting
' each operand's type before its value so that the type handler has filled the value box first.
' While the dialog is open, the value handlers keep LastSelect current per operand and per type,
' so switching an operand's type and back restores the earlier entry. OK writes the controls back
' to CurrentVar and builds the expression text in its Label2; Cancel closes without writing.
Imports NorleNix.Common

Public Class Frm_Variable

    ''' <summary>
    ''' The variable being edited, taken from PLC_Variable.CurrentVar on load and written back by
    ''' OK.
    ''' </summary>
    Dim CurrentVar As PLC_Variable
    ''' <summary>
    ''' Stays False until Load has filled every control, so the value-box handlers ignore the change
    ''' events that Load itself raises.
    ''' </summary>
    Dim IsLoad As Boolean = False

    ''' <summary>
    ''' Characters the value boxes accept from the keyboard, besides backspace.
    ''' </summary>
    Const charSet As String = "0123456789"

    ''' <summary>
    ''' Last value entered for each operand type, kept separately for x and y.
    ''' </summary>
    Private LastSelect As _LastSelect

    ''' <summary>
    ''' List positions are held as Byte or UShort and the constant as UInteger; the typed entries
    ''' are clamped to these ranges by the value-box handlers.
    ''' </summary>
    Private Structure _LastSelect
        ''VarX
        Dim VarXConstValue As UInteger
        Dim VarXIndex As Byte
        Dim VarXMeasureIndex As UShort
        Dim VarXParameterAddress As UShort
        Dim VarXCommRTIndex As UShort
        ''VarY
        Dim VarYConstValue As UInteger
        Dim VarYIndex As Byte
        Dim VarYMeasureIndex As UShort
        Dim VarYParameterAddress As UShort
        Dim VarYCommRTIndex As UShort
    End Structure

    ''' <summary>
    ''' Order matters here: each type box is set before its value box, because setting the type
    ''' fires the handler that repopulates the value box.
    ''' </summary>
    Private Sub Frm_Variable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Linguister()

        ' The same operator text is passed for all three languages, so the operator list does not
        ' change with Language.
        AddComboItem(ComboBox3, Str_Variable_Operator_C, Str_Variable_Operator_C, Str_Variable_Operator_C)

        ' The list position of a type is used directly as its Variable_Type value, both here and
        ' in Btn_OK_Click, so these lists must keep the order 变量, 常量, 测量量, 配置量, 通信量.
        AddComboItem(ComboBox2, Str_VarType_C, Str_VarType_TW, Str_VarType_E)
        AddComboItem(ComboBox4, Str_VarType_C, Str_VarType_TW, Str_VarType_E)

        ' Name list index 0 is X1, so a VarIndex of 2 selects X3.
        Dim ind As Byte = 0
        For ind = 1 To 40
            CboName.Items.Add("X" & ind)
        Next
        CurrentVar = PLC_Variable.CurrentVar
        ' With no current variable the controls are left unselected.
        If CurrentVar IsNot Nothing Then
            CboName.SelectedIndex = CurrentVar.VarIndex
            ' Fires ComboBox2_SelectedIndexChanged, which fills ComboBox1 for this type while
            ' LastSelect still holds zeros; the Select Case below then picks the stored value.
            ComboBox2.SelectedIndex = CurrentVar.VarXType

            ' IsLoad is still False, so the ComboBox1 handler skips its bookkeeping; each case
            ' records LastSelect itself so a later type switch can restore it.
            Select Case CurrentVar.VarXType
                Case Variable_Type.变量
                    ComboBox1.SelectedIndex = CurrentVar.VarXVarIndex
                    LastSelect.VarXIndex = ComboBox1.SelectedIndex
                Case Variable_Type.常量
                    ComboBox1.Text = CurrentVar.VarXConstValue
                    LastSelect.VarXConstValue = Val(ComboBox1.Text)
                Case Variable_Type.测量量
                    ComboBox1.SelectedIndex = CurrentVar.VarXMeasureIndex
                    LastSelect.VarXMeasureIndex = ComboBox1.SelectedIndex
                Case Variable_Type.配置量
                    ComboBox1.Text = CurrentVar.VarXParameterAddress
                    LastSelect.VarXParameterAddress = Val(ComboBox1.Text)
                Case Variable_Type.通信量
                    ComboBox1.SelectedIndex = CurrentVar.VarXCommRTIndex
                    LastSelect.VarXCommRTIndex = ComboBox1.SelectedIndex
            End Select

            ' Same sequence as for x, using ComboBox4 and ComboBox5.
            ComboBox4.SelectedIndex = CurrentVar.VarYType

            Select Case CurrentVar.VarYType
                Case Variable_Type.变量
                    ComboBox5.SelectedIndex = CurrentVar.VarYVarIndex
                    LastSelect.VarYIndex = ComboBox5.SelectedIndex
                Case Variable_Type.常量
                    ComboBox5.Text = CurrentVar.VarYConstValue
                    LastSelect.VarYConstValue = Val(ComboBox5.Text)
                Case Variable_Type.测量量
                    ComboBox5.SelectedIndex = CurrentVar.VarYMeasureIndex
                    LastSelect.VarYMeasureIndex = ComboBox5.SelectedIndex
                Case Variable_Type.配置量
                    ComboBox5.Text = CurrentVar.VarYParameterAddress
                    LastSelect.VarYParameterAddress = Val(ComboBox5.Text)
                Case Variable_Type.通信量
                    ComboBox5.SelectedIndex = CurrentVar.VarYCommRTIndex
                    LastSelect.VarYCommRTIndex = ComboBox5.SelectedIndex
            End Select

            ComboBox3.SelectedIndex = CurrentVar.VarOperate
        End If

        ' From here on, edits in ComboBox1 and ComboBox5 update LastSelect.
        IsLoad = True

    End Sub


    ''' <summary>
    ''' Rebuilds the x value box for the chosen type: index types get a DropDownList, while
    ''' constants and parameter addresses get a Simple box for typing digits. Each case restores the
    ''' value last kept in LastSelect for that type.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        Select Case ComboBox2.SelectedIndex
            Case 0 ''''VarX-Var
                ComboBox1.Items.Clear()
                ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
                Dim ind As Byte = 0
                For ind = 1 To 40
                    ComboBox1.Items.Add("X" & ind)
                Next
                ComboBox1.SelectedIndex = LastSelect.VarXIndex

            Case 1 ''''VarX-Const
                ComboBox1.Items.Clear()
                ' The list is cleared, so the typed text is the whole value.
                ComboBox1.DropDownStyle = ComboBoxStyle.Simple
                ComboBox1.Text = LastSelect.VarXConstValue


            Case 2 ''''VarX-Measure
                ComboBox1.Items.Clear()
                ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
                AddComboItem1(ComboBox1, Str_InstrumentBus_10_C, Str_InstrumentBus_10_TW, Str_InstrumentBus_10_E, _
                                          Str_InstrumentBus_20_C, Str_InstrumentBus_20_TW, Str_InstrumentBus_20_E)

                ComboBox1.SelectedIndex = LastSelect.VarXMeasureIndex

            Case 3 ''''VarX-Parameter
                ComboBox1.Items.Clear()
                ComboBox1.DropDownStyle = ComboBoxStyle.Simple
                ComboBox1.Text = LastSelect.VarXParameterAddress

            Case 4 ''''CommRT
                ComboBox1.Items.Clear()
                ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList

                ComboBox1.Items.AddRange(Str_CommRT)

                ComboBox1.SelectedIndex = LastSelect.VarXCommRTIndex

        End Select

    End Sub


    ''' <summary>
    ''' Mirror of ComboBox2_SelectedIndexChanged for the y operand, using ComboBox5 and the VarY
    ''' fields of LastSelect.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

        Select Case ComboBox4.SelectedIndex
            Case 0 ''''VarY-Var
                ComboBox5.Items.Clear()
                ComboBox5.DropDownStyle = ComboBoxStyle.DropDownList
                Dim ind As Byte = 0
                For ind = 1 To 40
                    ComboBox5.Items.Add("X" & ind)
                Next
                ComboBox5.SelectedIndex = LastSelect.VarYIndex

            Case 1  ''''VarY-Const
                ComboBox5.Items.Clear()
                ComboBox5.DropDownStyle = ComboBoxStyle.Simple
                ComboBox5.Text = LastSelect.VarYConstValue

            Case 2 ''''VarY-Measure
                ComboBox5.Items.Clear()
                ComboBox5.DropDownStyle = ComboBoxStyle.DropDownList
                AddComboItem1(ComboBox5, Str_InstrumentBus_10_C, Str_InstrumentBus_10_TW, Str_InstrumentBus_10_E, _
                                          Str_InstrumentBus_20_C, Str_InstrumentBus_20_TW, Str_InstrumentBus_20_E)
                ComboBox5.SelectedIndex = LastSelect.VarYMeasureIndex

            Case 3 ''''VarY-Parameter
                ComboBox5.Items.Clear()
                ComboBox5.DropDownStyle = ComboBoxStyle.Simple
                ComboBox5.Text = LastSelect.VarYParameterAddress

            Case 4 ''''CommRT
                ComboBox5.Items.Clear()
                ComboBox5.DropDownStyle = ComboBoxStyle.DropDownList
                ComboBox5.Items.AddRange(Str_CommRT)
                ComboBox5.SelectedIndex = LastSelect.VarYCommRTIndex

        End Select

    End Sub

    ''' <summary>
    ''' Copies the dialog into CurrentVar and then sets its Label2 to a readable expression built
    ''' from the visible text of ComboBox1, ComboBox3 and ComboBox5.
    ''' </summary>
    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

        ' Set to "P" for an operand of type parameter address, so that address is shown as, for
        ' example, P5.
        Dim prex As String = ""
        Dim prey As String = ""

        CurrentVar.VarIndex = CboName.SelectedIndex
        CurrentVar.VarName = CboName.Text
        CurrentVar.VarOperate = ComboBox3.SelectedIndex

        ' The value read depends on the type: the list position for index types, and Val of the
        ' text for a constant or parameter address.
        Select Case ComboBox2.SelectedIndex
            Case 0 ''''VarX-Var
                CurrentVar.VarXType = Variable_Type.变量
                CurrentVar.VarXVarIndex = ComboBox1.SelectedIndex

            Case 1 ''''VarX-Const
                CurrentVar.VarXType = Variable_Type.常量
                CurrentVar.VarXConstValue = Val(ComboBox1.Text)

            Case 2 ''''VarX-Measure
                CurrentVar.VarXType = Variable_Type.测量量
                CurrentVar.VarXMeasureIndex = ComboBox1.SelectedIndex

            Case 3 ''''VarX-Parameter
                prex = "P"
                CurrentVar.VarXType = Variable_Type.配置量
                CurrentVar.VarXParameterAddress = Val(ComboBox1.Text)

            Case 4 ''''CommRT
                CurrentVar.VarXType = Variable_Type.通信量
                CurrentVar.VarXCommRTIndex = ComboBox1.SelectedIndex

        End Select

        Select Case ComboBox4.SelectedIndex
            Case 0 ''''VarY-Var
                CurrentVar.VarYType = Variable_Type.变量
                CurrentVar.VarYVarIndex = ComboBox5.SelectedIndex


            Case 1  ''''VarY-Const
                CurrentVar.VarYType = Variable_Type.常量
                CurrentVar.VarYConstValue = Val(ComboBox5.Text)

            Case 2 ''''VarY-Measure
                CurrentVar.VarYType = Variable_Type.测量量
                CurrentVar.VarYMeasureIndex = ComboBox5.SelectedIndex


            Case 3 ''''VarY-Parameter
                prey = "P"
                CurrentVar.VarYType = Variable_Type.配置量
                CurrentVar.VarYParameterAddress = Val(ComboBox5.Text)

            Case 4 ''''CommRT
                CurrentVar.VarYType = Variable_Type.通信量
                CurrentVar.VarYCommRTIndex = ComboBox5.SelectedIndex

        End Select

        ' Example: name X3, operator text "+", x constant 10 and y parameter address 5 give "X3 =
        ' 10 + P5".
        Select Case CurrentVar.VarOperate
            Case Variable_Operator.最大, Variable_Operator.最小, Variable_Operator.平均值
                ' 最大, 最小 and 平均值 are written as a function of both operands, such as "X3 =
                ' op(x,y)".
                CurrentVar.Label2.Text = CurrentVar.VarName & " = " & ComboBox3.Text & "(" & prex & ComboBox1.Text & "," & prey & ComboBox5.Text & ")"
            Case Variable_Operator.绝对值
                ' 绝对值 takes only x, so y is left out of the text even though it was stored above.
                CurrentVar.Label2.Text = CurrentVar.VarName & " = " & ComboBox3.Text & "(" & prex & ComboBox1.Text & ")"
            Case Else
                CurrentVar.Label2.Text = CurrentVar.VarName & " = " & prex & ComboBox1.Text & " " & ComboBox3.Text & " " & prey & ComboBox5.Text

        End Select

        Me.Close()

    End Sub

    ''' <summary>
    ''' Handles both SelectedIndexChanged and TextChanged, so typing into the Simple box updates
    ''' LastSelect on every keystroke.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, _
                                                                                                  ComboBox1.TextChanged
        If IsLoad = False Then Exit Sub

        Select Case ComboBox2.SelectedIndex
            Case 0 ''''VarX-Var
                LastSelect.VarXIndex = ComboBox1.SelectedIndex

            Case 1 ''''VarX-Const

                ' An empty box becomes "0", so clearing the field leaves 0 rather than nothing.
                ' Setting Text raises TextChanged again, and this handler then runs once more with
                ' the new value.
                If ComboBox1.Text = "" Then ComboBox1.Text = 0
                ' 4294967295 is the largest UInteger; for example, typing 5000000000 turns the
                ' text into 4294967295 before it is stored.
                If Val(ComboBox1.Text) > 4294967295 Then ComboBox1.Text = 4294967295


                LastSelect.VarXConstValue = Val(ComboBox1.Text)

            Case 2 ''''VarX-Measure
                LastSelect.VarXMeasureIndex = ComboBox1.SelectedIndex

            Case 3 ''''VarX-Parameter

                If ComboBox1.Text = "" Then ComboBox1.Text = 0
                ' 65535 is the largest UShort, the type of the stored address.
                If Val(ComboBox1.Text) > 65535 Then ComboBox1.Text = 65535


                LastSelect.VarXParameterAddress = Val(ComboBox1.Text)

            Case 4 ''''CommRT
                LastSelect.VarXCommRTIndex = ComboBox1.SelectedIndex

        End Select
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress

        ' Drops every key that is not a digit or backspace by marking it handled; this filter
        ' covers typed keys only.
        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack Then e.Handled = True


    End Sub

    ''' <summary>
    ''' Same digit filter for the y value box.
    ''' </summary>
    Private Sub ComboBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress


        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Mirror of the ComboBox1 handler for y, keyed on the type chosen in ComboBox4.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged, _
                                                                                                      ComboBox5.TextChanged
        If IsLoad = False Then Exit Sub
        Select Case ComboBox4.SelectedIndex
            Case 0 ''''VarY-Var
                LastSelect.VarYIndex = ComboBox5.SelectedIndex

            Case 1  ''''VarY-Const
                If ComboBox5.Text = "" Then ComboBox5.Text = 0
                If Val(ComboBox5.Text) > 4294967295 Then ComboBox5.Text = 4294967295
                LastSelect.VarYConstValue = Val(ComboBox5.Text)

            Case 2 ''''VarY-Measure
                LastSelect.VarYMeasureIndex = ComboBox5.SelectedIndex

            Case 3 ''''VarY-Parameter
                If ComboBox5.Text = "" Then ComboBox5.Text = 0
                If Val(ComboBox5.Text) > 65535 Then ComboBox5.Text = 65535
                LastSelect.VarYParameterAddress = Val(ComboBox5.Text)

            Case 4 ''''CommRT
                LastSelect.VarYCommRTIndex = ComboBox5.SelectedIndex

        End Select
    End Sub

    ''' <summary>
    ''' Closes without writing anything to CurrentVar.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the captions for the Language setting; any value other than TW or CN falls through to
    ''' English.
    ''' </summary>
    Private Sub Linguister()


        Select Case Language
            Case _Language.TW
                Me.Text = "變量"
                Label1.Text = "變量名稱(Z)"
                Label3.Text = "變量名稱(x)"
                Label4.Text = "運算符"
                Label5.Text = "變量名稱(y)"
                Btn_OK.Text = "確定"
                Btn_Cancel.Text = "取消"
            Case _Language.CN
                Me.Text = "变量"
                Label1.Text = "变量名称(Z)"
                Label3.Text = "变量名称(x)"
                Label4.Text = "运算符"
                Label5.Text = "变量名称(y)"
                Btn_OK.Text = "确定"
                Btn_Cancel.Text = "取消"
            Case Else
                Me.Text = "Variable"
                Label1.Text = "Variable name(Z)"
                Label3.Text = "Variable name(x)"
                Label4.Text = "Operator"
                Label5.Text = "Variable name(y)"
                Btn_OK.Text = "OK"
                Btn_Cancel.Text = "Cancel"

        End Select

    End Sub

End Class
