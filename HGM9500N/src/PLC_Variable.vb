''' <summary>
''' A variable block Z = f(X, Y), dragged by its PicMove grip; a double click edits it in
''' Frm_Variable, which writes into CurrentVar and Label2.
''' </summary>
Public Class PLC_Variable
    ''' <summary>
    ''' The block Frm_Variable edits.
    ''' </summary>
    Public Shared CurrentVar As PLC_Variable

    ''' <summary>
    ''' Z is variable VarIndex (0 = X1); X and Y are each of a Variable_Type, with the operand of
    ''' that type.
    ''' </summary>
    Public VarIndex As Byte
    Public VarName As String = "X1"
    Public VarOperate As Byte
    Public VarXType As Byte
    Public VarYType As Byte
    Public VarXVarIndex As Byte
    Public VarYVarIndex As Byte
    Public VarXConstValue As UInteger
    Public VarYConstValue As UInteger
    Public VarXMeasureIndex As UShort
    Public VarYMeasureIndex As UShort
    Public VarXParameterAddress As UShort
    Public VarYParameterAddress As UShort
    Public VarXCommRTIndex As UShort
    Public VarYCommRTIndex As UShort

    Private Sub PLC_Variable_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick, Label2.DoubleClick
        CurrentVar = Me
        Frm_Variable.ShowDialog()
        Frm_Variable.Close()
    End Sub

    ''' <summary>
    ''' The text of an operand as Frm_Variable shows it.
    ''' </summary>
    Private Function OperandText(ByVal type As Byte, ByVal var As Byte, ByVal value As UInteger, ByVal measure As UShort, ByVal address As UShort, ByVal comm As UShort) As String
        Select Case type
            Case Variable_Type.变量
                Return "X" & (var + 1)
            Case Variable_Type.常量
                Return CStr(value)
            Case Variable_Type.测量量
                Return PLC_Condition_Node.IndexItems(Enum_NodeConditionType.Instrument)(measure)
            Case Variable_Type.配置量
                Return "P" & address
            Case Else
                Return Str_CommRT(comm)
        End Select
    End Function

    ''' <summary>
    ''' Writes the block's formula into Label2 in the form Frm_Variable gives it.
    ''' </summary>
    Public Sub SetCaption()
        VarName = "X" & (VarIndex + 1)
        Dim x As String = OperandText(VarXType, VarXVarIndex, VarXConstValue, VarXMeasureIndex, VarXParameterAddress, VarXCommRTIndex)
        Dim y As String = OperandText(VarYType, VarYVarIndex, VarYConstValue, VarYMeasureIndex, VarYParameterAddress, VarYCommRTIndex)
        Dim op As String = Str_Variable_Operator_C(VarOperate)
        Select Case VarOperate
            Case Variable_Operator.最大, Variable_Operator.最小, Variable_Operator.平均值
                Label2.Text = VarName & " = " & op & "(" & x & "," & y & ")"
            Case Variable_Operator.绝对值
                Label2.Text = VarName & " = " & op & "(" & x & ")"
            Case Else
                Label2.Text = VarName & " = " & x & " " & op & " " & y
        End Select
    End Sub
End Class
