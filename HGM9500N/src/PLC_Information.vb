''' <summary>
''' One rung of the ladder: its panel in Frm_PLC.FLPMain, the first contact of its contact tree and
''' its outputs. The rungs are kept in InfoList in the order of FLPMain.
''' </summary>
Public Class PLC_Information
    Public Shared InfoList As New List(Of PLC_Information)

    Public ParentPNL As Panel
    ''' <summary>
    ''' The leftmost leaf of the rung's tree; its RootNode is the whole tree.
    ''' </summary>
    Public FirstLeafNode As PLC_Condition_Node
    Public PLC_OUT_NodeList As New List(Of PLC_OUT_Node)

    Public Sub InsertToInfoList(ByVal index As Integer)
        ' The index counts FLPMain's labels and variables too, so it can pass the last rung.
        InfoList.Insert(Math.Min(index, InfoList.Count), Me)
    End Sub

    ''' <summary>
    ''' The rung whose panel is pnl, or Nothing.
    ''' </summary>
    Public Shared Function FindInfoClass(ByVal pnl As Object) As PLC_Information
        For Each info As PLC_Information In InfoList
            If info.ParentPNL Is pnl Then Return info
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Takes the rung out of the editor: its panel, with its contacts and outputs, is disposed.
    ''' </summary>
    Public Sub RemoveRung()
        InfoList.Remove(Me)
        If ParentPNL.Parent IsNot Nothing Then ParentPNL.Parent.Controls.Remove(ParentPNL)
        ParentPNL.Dispose()
    End Sub
End Class
