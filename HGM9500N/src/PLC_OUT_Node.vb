''' <summary>
''' An output of a rung. A click selects it; a double click edits it in Frm_PLC_OUT, whose result
''' sets its caption and picture. Outputs dropped on it join its rung.
''' </summary>
Public Class PLC_OUT_Node
    ''' <summary>
    ''' The selected output.
    ''' </summary>
    Public Shared CurrentOUT As PLC_OUT_Node
    Shared ReadOnly Pictures As String() = {"SetFlag", "ResetFlag", "ToggleFlag", "DriveFlag", "IncrementCounter", "DecrementCounter", "ResetCounter", "Delay", "TriggerFunction", "ResetAlarm", "para", "zqtimer", "commt"}

    Private _OUTType As Enum_OutType
    ''' <summary>
    ''' Operands, numbers 0-based: the flag; the counter or communication value; the timer or cycle
    ''' timer; the function; the alarm number; the parameter address and value.
    ''' </summary>
    Public FlagValue As Byte
    Public CounterValue As Byte
    Public TimerValue As Byte
    Public FunValue As Byte
    Public AlarmValue As Integer
    Public ParaAddress As UShort
    Public ParaValue As UShort

    Public Property OUTType As Enum_OutType
        Get
            Return _OUTType
        End Get
        Set(value As Enum_OutType)
            _OUTType = value
            PicOUT.Image = My.Resources.ResourceManager.GetObject(Pictures(value))
        End Set
    End Property

    ''' <summary>
    ''' The caption Frm_PLC_OUT gives the output, e.g. "Flag# 3", "P12->300" or the alarm's text.
    ''' </summary>
    Public Sub SetCaption()
        Select Case OUTType
            Case Enum_OutType.ResetAlarm
                LblTop.Text = GetAlarmValue(AlarmValue)
            Case Enum_OutType.Parameter
                LblTop.Text = "P" & ParaAddress & "->" & ParaValue
            Case Else
                Dim n As Integer
                Select Case OUTType
                    Case Enum_OutType.SetFlag, Enum_OutType.ResetFlag, Enum_OutType.ToggleFlag, Enum_OutType.DriveFlag
                        n = FlagValue
                    Case Enum_OutType.TimerDelay, Enum_OutType.CycleTimer
                        n = TimerValue
                    Case Enum_OutType.TriggerFunction
                        n = FunValue
                    Case Else
                        n = CounterValue
                End Select
                LblTop.Text = LangStr(Str_OUTCaption_C, Str_OUTCaption_TW, Str_OUTCaption_E, OUTType) & " " & (n + 1)
        End Select
    End Sub

    Public Sub SetNodeColor(ByVal color As Enum_NodeColor)
        If color = Enum_NodeColor.Red Then
            BackColor = System.Drawing.Color.MistyRose
            LblTop.ForeColor = System.Drawing.Color.Red
        Else
            BackColor = System.Drawing.Color.White
            LblTop.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub OUT_Click(sender As Object, e As EventArgs) Handles Me.Click, LblTop.Click, PicOUT.Click
        If CurrentOUT IsNot Nothing AndAlso Not CurrentOUT.IsDisposed Then CurrentOUT.SetNodeColor(Enum_NodeColor.Normal)
        CurrentOUT = Me
        SetNodeColor(Enum_NodeColor.Red)
        Focus()
    End Sub

    Private Sub OUT_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick, LblTop.DoubleClick, PicOUT.DoubleClick
        Frm_PLC_OUT.EditNode = Me
        Frm_PLC_OUT.ShowDialog()
        Frm_PLC_OUT.Close()
    End Sub

    ''' <summary>
    ''' Takes the output out of its rung.
    ''' </summary>
    Public Sub DeleteMyself()
        If IsDisposed Then Exit Sub
        Dim pnl As Panel = Parent
        Dim info As PLC_Information = PLC_Information.FindInfoClass(pnl)
        Dispose()
        If info IsNot Nothing Then
            info.PLC_OUT_NodeList.Remove(Me)
            info.FirstLeafNode.MiddleTreeToLadder(info.FirstLeafNode, pnl)
        End If
    End Sub

    Private Sub OUT_DragOver(sender As Object, e As DragEventArgs) Handles Me.DragOver, Me.DragEnter, LblTop.DragOver, PicOUT.DragOver
        If e.Data.GetDataPresent(GetType(PLC_OUT_Node)) Then
            e.Effect = DragDropEffects.Copy
        Else
            CType(FindForm(), Frm_PLC).FLPMain_DragOver(Parent, e)
        End If
    End Sub

    Private Sub OUT_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop, LblTop.DragDrop, PicOUT.DragDrop
        If e.Data.GetDataPresent(GetType(PLC_OUT_Node)) Then
            PLC_Condition_Node.AddOutput(Parent, e.Data.GetData(GetType(PLC_OUT_Node)))
        Else
            CType(FindForm(), Frm_PLC).FLPMain_DragDrop(Parent, e)
        End If
    End Sub
End Class
