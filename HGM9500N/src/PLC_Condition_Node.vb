''' <summary>
''' A node of a rung's binary tree. A leaf (NodeJoin 0) is a contact, shown in the rung panel; an
''' inner node joins LeftNode and RightNode in series (NodeJoin 1) or in parallel (NodeJoin 2) and is
''' never shown. A contact starts its own move drags, takes drops of new or moved contacts (upper half:
''' in series after it, lower half: in parallel below it) and of outputs, and a click selects it.
''' </summary>
Public Class PLC_Condition_Node
    ''' <summary>
    ''' The selected contact (always a leaf).
    ''' </summary>
    Public Shared CurrentNode As PLC_Condition_Node
    ''' <summary>
    ''' The contact being moved by a drag, while the drag lasts.
    ''' </summary>
    Public Shared DragNode As PLC_Condition_Node
    ''' <summary>
    ''' True while a drag is over a contact, whose Cover shows where the drop would go.
    ''' </summary>
    Public Shared EnterOtherMove As Boolean
    ''' <summary>
    ''' True once the drag has left that contact again.
    ''' </summary>
    Public Shared RightPnlLeave As Boolean
    Shared CoverNode As PLC_Condition_Node
    Shared dragBox As Rectangle

    ''' <summary>
    ''' Layout of a rung: cells of CellW x CellH, the tree starting at TreeX after the rail, wires at
    ''' WireY in each cell row.
    ''' </summary>
    Const CellW As Integer = 90, CellH As Integer = 62, TreeX As Integer = 12, WireY As Integer = 37
    Shared ReadOnly Pictures As String() = {"flag", "Counter", "Timer", "Instrument", "Variable", "Time", "DayOfWeek", "DayOfMonth", "WeekInMonth", "Month", "Year", "Button", "para", "zqtimer", "commr"}

    Public NodePolarity As Enum_NodePolarity
    Private _NodeConditionType As Enum_NodeConditionType
    ''' <summary>
    ''' Operands: NodeIndex is the number (0 = the first) of the flag, counter, timer, variable,
    ''' button, cycle timer or communication value, the measurement, the day, week or month, the hour
    ''' of a Time, or the parameter address; NodeCompare (an index of Str_Compare) and NodeValue
    ''' compare a measurement, variable, parameter, communication value, the year, or the minute of a
    ''' Time.
    ''' </summary>
    Public NodeIndex As UShort
    Public NodeCompare As Byte
    Public NodeValue As Integer
    ''' <summary>
    ''' 0 contact, 1 series, 2 parallel: byte 3 of the node's row.
    ''' </summary>
    Public NodeJoin As Byte
    Public ParentNode As PLC_Condition_Node
    Public LeftNode As PLC_Condition_Node
    Public RightNode As PLC_Condition_Node

    Public Property NodeConditionType As Enum_NodeConditionType
        Get
            Return _NodeConditionType
        End Get
        Set(value As Enum_NodeConditionType)
            _NodeConditionType = value
            PicNode.Image = My.Resources.ResourceManager.GetObject(Pictures(value))
        End Set
    End Property

    Public ReadOnly Property RootNode As PLC_Condition_Node
        Get
            Dim n As PLC_Condition_Node = Me
            While n.ParentNode IsNot Nothing
                n = n.ParentNode
            End While
            Return n
        End Get
    End Property

    Public Shared Function FirstLeaf(ByVal n As PLC_Condition_Node) As PLC_Condition_Node
        While n.NodeJoin <> 0
            n = n.LeftNode
        End While
        Return n
    End Function

#Region "文字"
    ''' <summary>
    ''' Whether the kind compares its operand with NodeValue.
    ''' </summary>
    Public Shared Function Compares(ByVal t As Enum_NodeConditionType) As Boolean
        Return t = Enum_NodeConditionType.Instrument Or t = Enum_NodeConditionType.Variable Or t = Enum_NodeConditionType.Time Or
               t = Enum_NodeConditionType.Year Or t = Enum_NodeConditionType.Parameter Or t = Enum_NodeConditionType.CommRT
    End Function

    Private Shared Function Numbers(ByVal first As Integer, ByVal count As Integer, Optional ByVal prefix As String = "") As String()
        Dim s(count - 1) As String
        For i As Integer = 0 To count - 1
            s(i) = prefix & (first + i)
        Next
        Return s
    End Function

    ''' <summary>
    ''' The choices of NodeIndex for a kind, in the current language; empty where it is typed (a
    ''' parameter address) or unused (a year).
    ''' </summary>
    Public Shared Function IndexItems(ByVal t As Enum_NodeConditionType) As String()
        Select Case t
            Case Enum_NodeConditionType.Flag
                Return Numbers(1, 40)
            Case Enum_NodeConditionType.Counter, Enum_NodeConditionType.Timer, Enum_NodeConditionType.CycleTimer
                Return Numbers(1, 20)
            Case Enum_NodeConditionType.Instrument
                Dim a As String() = LangList(Str_InstrumentBus_10_C, Str_InstrumentBus_10_TW, Str_InstrumentBus_10_E), b As String() = LangList(Str_InstrumentBus_20_C, Str_InstrumentBus_20_TW, Str_InstrumentBus_20_E)
                Dim items(a.Length + b.Length - 1) As String
                a.CopyTo(items, 0)
                b.CopyTo(items, a.Length)
                Return items
            Case Enum_NodeConditionType.Variable
                Return Numbers(1, 40, "X")
            Case Enum_NodeConditionType.Time
                Return Numbers(0, 24)
            Case Enum_NodeConditionType.DayOfWeek
                Return LangList(Str_DayOfWeek_C, Str_DayOfWeek_TW, Str_DayOfWeek_E)
            Case Enum_NodeConditionType.DayOfMonth
                Return Numbers(1, 31)
            Case Enum_NodeConditionType.WeekInMonth
                Return Numbers(1, 5)
            Case Enum_NodeConditionType.Month
                Return Numbers(1, 12)
            Case Enum_NodeConditionType.ButtonPress
                Return Numbers(1, 8)
            Case Enum_NodeConditionType.CommRT
                Return Str_CommRT
        End Select
        Return New String() {}
    End Function

    ''' <summary>
    ''' Shows the kind and operands in LblTop (e.g. "Flag 3", "Oil pressure > 200", "Time >= 08:30")
    ''' and the polarity beside the picture.
    ''' </summary>
    Public Sub SetCaption()
        Dim t As Enum_NodeConditionType = NodeConditionType
        Dim items As String() = IndexItems(t)
        Dim s As String = LangStr(Str_ConditionType_C, Str_ConditionType_TW, Str_ConditionType_E, t)
        If t = Enum_NodeConditionType.Parameter Then
            s = "P" & NodeIndex
        ElseIf t = Enum_NodeConditionType.Instrument Or t = Enum_NodeConditionType.Variable Or t = Enum_NodeConditionType.CommRT Or t = Enum_NodeConditionType.DayOfWeek Then
            If NodeIndex < items.Length Then
                s = items(NodeIndex)
            Else
                s = CStr(NodeIndex)
            End If
        ElseIf items.Length > 0 And t <> Enum_NodeConditionType.Time Then
            If NodeIndex < items.Length Then
                s &= " " & items(NodeIndex)
            Else
                s &= " " & CStr(NodeIndex)
            End If
        End If
        If t = Enum_NodeConditionType.Time Then
            s &= " " & Str_Compare(NodeCompare) & " " & Format(NodeIndex, "00") & ":" & Format(NodeValue, "00")
        ElseIf Compares(t) Then
            s &= " " & Str_Compare(NodeCompare) & " " & NodeValue
        End If
        LblTop.Text = s
        If NodePolarity = Enum_NodePolarity.NormallyOpen Then
            LblPolarity.Text = "┤├"
        Else
            LblPolarity.Text = "┤/├"
        End If
    End Sub
#End Region

#Region "选中与编辑"
    Public Sub SetNodeColor(ByVal color As Enum_NodeColor)
        If color = Enum_NodeColor.Red Then
            BackColor = System.Drawing.Color.MistyRose
            LblTop.ForeColor = System.Drawing.Color.Red
        Else
            BackColor = System.Drawing.Color.White
            LblTop.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub Node_Click(sender As Object, e As EventArgs) Handles Me.Click, LblTop.Click, PicNode.Click, LblPolarity.Click
        If CurrentNode IsNot Nothing AndAlso Not CurrentNode.IsDisposed Then CurrentNode.SetNodeColor(Enum_NodeColor.Normal)
        CurrentNode = Me
        SetNodeColor(Enum_NodeColor.Red)
        Focus()
    End Sub

    Private Sub Node_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick, LblTop.DoubleClick, PicNode.DoubleClick, LblPolarity.DoubleClick
        Frm_PLC_Condition.EditNode = Me
        Frm_PLC_Condition.ShowDialog()
        Frm_PLC_Condition.Close()
    End Sub
#End Region

#Region "拖动"
    Private Sub Node_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, LblTop.MouseDown, PicNode.MouseDown, LblPolarity.MouseDown
        Dim dragSize As Size = SystemInformation.DragSize
        dragBox = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
    End Sub

    ''' <summary>
    ''' Moves the contact: dropped on the editor it starts a new rung, on another contact it joins it.
    ''' </summary>
    Private Sub Node_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, LblTop.MouseMove, PicNode.MouseMove, LblPolarity.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso dragBox <> Rectangle.Empty AndAlso Not dragBox.Contains(e.X, e.Y) Then
            dragBox = Rectangle.Empty
            DragNode = Me
            DoDragDrop(Me, DragDropEffects.Move)
            DragNode = Nothing
            MoveCoverDragNode()
            If MarkLine IsNot Nothing Then MarkLine.Visible = False
        End If
    End Sub

    Private Sub Node_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, LblTop.MouseUp, PicNode.MouseUp, LblPolarity.MouseUp
        dragBox = Rectangle.Empty
    End Sub

    ''' <summary>
    ''' Hides the Cover of the contact the drag was last over.
    ''' </summary>
    Public Shared Sub MoveCoverDragNode()
        If CoverNode IsNot Nothing AndAlso Not CoverNode.IsDisposed Then CoverNode.Cover.Visible = False
        CoverNode = Nothing
    End Sub

    ''' <summary>
    ''' The drag is over the editor rather than over a contact, so a drop there is the editor's: it
    ''' neither joins nor removes a contact.
    ''' </summary>
    Public Shared Sub MovePnlNoDeleteNode()
        EnterOtherMove = False
    End Sub

    Private Sub Node_DragOver(sender As Object, e As DragEventArgs) Handles Me.DragOver, Me.DragEnter, LblTop.DragOver, PicNode.DragOver, LblPolarity.DragOver, Cover.DragOver
        If e.Data.GetDataPresent(GetType(PLC_Condition_Node)) Then
            If e.Data.GetData(GetType(PLC_Condition_Node)) Is Me Then
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
            If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.Move
            End If
            If CoverNode IsNot Me Then MoveCoverDragNode()
            CoverNode = Me
            EnterOtherMove = True
            RightPnlLeave = False
            If PointToClient(New Point(e.X, e.Y)).Y > Height / 2 Then
                Cover.Bounds = New Rectangle(0, Height - 8, Width, 6)
            Else
                Cover.Bounds = New Rectangle(Width - 8, 0, 6, Height)
            End If
            Cover.Visible = True
            Cover.BringToFront()
            If MarkLine IsNot Nothing Then MarkLine.Visible = False
        ElseIf e.Data.GetDataPresent(GetType(PLC_OUT_Node)) Then
            e.Effect = DragDropEffects.Copy
        Else
            CType(FindForm(), Frm_PLC).FLPMain_DragOver(Parent, e)
        End If
    End Sub

    Private Sub Node_DragLeave(sender As Object, e As EventArgs) Handles Me.DragLeave
        RightPnlLeave = True
    End Sub

    Private Sub Node_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop, LblTop.DragDrop, PicNode.DragDrop, LblPolarity.DragDrop, Cover.DragDrop
        Dim pnl As Panel = Parent
        Dim parallel As Boolean = PointToClient(New Point(e.X, e.Y)).Y > Height / 2
        MoveCoverDragNode()
        EnterOtherMove = False
        If e.Data.GetDataPresent(GetType(PLC_Condition_Node)) Then
            Dim n As PLC_Condition_Node = e.Data.GetData(GetType(PLC_Condition_Node))
            If n Is Me Then Exit Sub
            If e.Effect = DragDropEffects.Copy Then
                ' A new contact from the toolbar is set up in the condition dialog first.
                Frm_PLC_Condition.EditNode = n
                Frm_PLC_Condition.ShowDialog()
                Dim ok As Boolean = Frm_PLC_Condition.DialogResult = DialogResult.OK
                Frm_PLC_Condition.Close()
                If Not ok Then
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
            Else
                Dim oldPnl As Panel = n.Parent
                Dim rest As Boolean = n.ParentNode IsNot Nothing
                n.MoveMyself()
                If rest And oldPnl IsNot pnl Then
                    Dim oldInfo As PLC_Information = PLC_Information.FindInfoClass(oldPnl)
                    oldInfo.FirstLeafNode.MiddleTreeToLadder(oldInfo.FirstLeafNode, oldPnl)
                End If
            End If
            Dim inner As New PLC_Condition_Node
            If parallel Then
                inner.NodeJoin = 2
            Else
                inner.NodeJoin = 1
            End If
            inner.ParentNode = ParentNode
            If ParentNode IsNot Nothing Then
                If ParentNode.LeftNode Is Me Then ParentNode.LeftNode = inner Else ParentNode.RightNode = inner
            End If
            inner.LeftNode = Me
            inner.RightNode = n
            ParentNode = inner
            n.ParentNode = inner
            MiddleTreeToLadder(Me, pnl)
            n.Node_Click(n, EventArgs.Empty)
            DragNode = Nothing
        ElseIf e.Data.GetDataPresent(GetType(PLC_OUT_Node)) Then
            AddOutput(pnl, e.Data.GetData(GetType(PLC_OUT_Node)))
        Else
            CType(FindForm(), Frm_PLC).FLPMain_DragDrop(pnl, e)
        End If
    End Sub

    ''' <summary>
    ''' Adds a new output to the rung of pnl.
    ''' </summary>
    Public Shared Sub AddOutput(ByVal pnl As Panel, ByVal o As PLC_OUT_Node)
        Dim info As PLC_Information = PLC_Information.FindInfoClass(pnl)
        info.PLC_OUT_NodeList.Add(o)
        o.SetCaption()
        info.FirstLeafNode.MiddleTreeToLadder(info.FirstLeafNode, pnl)
    End Sub

    Private Shared Sub Rail_MouseDown(sender As Object, e As MouseEventArgs)
        Dim dragSize As Size = SystemInformation.DragSize
        dragBox = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
    End Sub

    ''' <summary>
    ''' The rail at the left of a rung drags the whole rung panel up or down.
    ''' </summary>
    Private Shared Sub Rail_MouseMove(sender As Object, e As MouseEventArgs)
        If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso dragBox <> Rectangle.Empty AndAlso Not dragBox.Contains(e.X, e.Y) Then
            dragBox = Rectangle.Empty
            CType(sender, Control).DoDragDrop(CType(sender, Control).Parent, DragDropEffects.Move)
            If MarkLine IsNot Nothing Then MarkLine.Visible = False
        End If
    End Sub
#End Region

#Region "树"
    ''' <summary>
    ''' Takes this contact out of its rung's tree: its sibling takes the place of their parent. The
    ''' only contact of a rung takes the rung with it.
    ''' </summary>
    Public Sub MoveMyself()
        Dim pnl As Panel = Parent
        Dim info As PLC_Information = PLC_Information.FindInfoClass(pnl)
        If ParentNode Is Nothing Then
            If pnl IsNot Nothing Then pnl.Controls.Remove(Me)
            If info IsNot Nothing Then info.RemoveRung()
            Exit Sub
        End If
        Dim P As PLC_Condition_Node = ParentNode
        Dim S As PLC_Condition_Node
        If P.LeftNode Is Me Then
            S = P.RightNode
        Else
            S = P.LeftNode
        End If
        Dim G As PLC_Condition_Node = P.ParentNode
        S.ParentNode = G
        If G IsNot Nothing Then
            If G.LeftNode Is P Then G.LeftNode = S Else G.RightNode = S
        End If
        P.Dispose()
        ParentNode = Nothing
        If info IsNot Nothing Then info.FirstLeafNode = FirstLeaf(S.RootNode)
    End Sub

    Public Sub DeleteMyself()
        Dim pnl As Panel = Parent
        MoveMyself()
        Dispose()
        Dim info As PLC_Information = PLC_Information.FindInfoClass(pnl)
        If info IsNot Nothing Then info.FirstLeafNode.MiddleTreeToLadder(info.FirstLeafNode, pnl)
    End Sub

    ''' <summary>
    ''' Width and height of a tree in cells: series side by side, parallel one above the other.
    ''' </summary>
    Private Shared Function Measure(ByVal n As PLC_Condition_Node) As Size
        If n.NodeJoin = 0 Then Return New Size(1, 1)
        Dim l As Size = Measure(n.LeftNode), r As Size = Measure(n.RightNode)
        If n.NodeJoin = 1 Then Return New Size(l.Width + r.Width, Math.Max(l.Height, r.Height))
        Return New Size(Math.Max(l.Width, r.Width), l.Height + r.Height)
    End Function

    ''' <summary>
    ''' Places the tree n in the w cells from cell (cx, cy); its input and output are on row cy.
    ''' </summary>
    Private Shared Sub Place(ByVal n As PLC_Condition_Node, ByVal cx As Integer, ByVal cy As Integer, ByVal w As Integer, ByVal pnl As Panel, ByVal wires As List(Of Rectangle))
        Dim x As Integer = TreeX + cx * CellW
        If n.NodeJoin = 0 Then
            n.Location = New Point(x + 5, cy * CellH + 3)
            pnl.Controls.Add(n)
            wires.Add(New Rectangle(x, cy * CellH + WireY, w * CellW, 2))
        ElseIf n.NodeJoin = 1 Then
            Dim l As Size = Measure(n.LeftNode)
            Place(n.LeftNode, cx, cy, l.Width, pnl, wires)
            Place(n.RightNode, cx + l.Width, cy, w - l.Width, pnl, wires)
        Else
            Dim l As Size = Measure(n.LeftNode)
            Place(n.LeftNode, cx, cy, w, pnl, wires)
            Place(n.RightNode, cx, cy + l.Height, w, pnl, wires)
            wires.Add(New Rectangle(x, cy * CellH + WireY, 2, l.Height * CellH + 2))
            wires.Add(New Rectangle(x + w * CellW - 2, cy * CellH + WireY, 2, l.Height * CellH + 2))
        End If
    End Sub

    ''' <summary>
    ''' Lays out the tree of node, with the rung's outputs, in the rung panel pnl: the rail, the
    ''' contacts in cells joined by wires, and the outputs one below the other at the right.
    ''' </summary>
    Public Sub MiddleTreeToLadder(ByVal node As PLC_Condition_Node, ByVal pnl As Panel)
        Dim root As PLC_Condition_Node = node.RootNode
        Dim info As PLC_Information = PLC_Information.FindInfoClass(pnl)
        info.FirstLeafNode = FirstLeaf(root)
        pnl.SuspendLayout()
        Dim old As New List(Of Control)
        For Each c As Control In pnl.Controls
            old.Add(c)
        Next
        pnl.Controls.Clear()
        For Each c As Control In old
            If Not TypeOf c Is PLC_Condition_Node And Not TypeOf c Is PLC_OUT_Node Then c.Dispose()
        Next

        Dim size As Size = Measure(root)
        Dim wires As New List(Of Rectangle)
        Place(root, 0, 0, size.Width, pnl, wires)
        Dim xe As Integer = TreeX + size.Width * CellW
        Dim outs As Integer = info.PLC_OUT_NodeList.Count
        For i As Integer = 0 To outs - 1
            info.PLC_OUT_NodeList(i).Location = New Point(xe + 20, i * CellH + 3)
            pnl.Controls.Add(info.PLC_OUT_NodeList(i))
            wires.Add(New Rectangle(xe + 10, i * CellH + WireY, 10, 2))
        Next
        wires.Add(New Rectangle(xe, WireY, 10, 2))
        If outs > 1 Then wires.Add(New Rectangle(xe + 10, WireY, 2, (outs - 1) * CellH + 2))
        wires.Add(New Rectangle(6, WireY, TreeX - 6, 2))
        For Each r As Rectangle In wires
            Dim wire As New Label
            wire.BackColor = System.Drawing.Color.Black
            wire.Bounds = r
            pnl.Controls.Add(wire)
        Next

        Dim rail As New Label
        rail.BackColor = System.Drawing.Color.DimGray
        rail.Cursor = Cursors.SizeAll
        rail.Bounds = New Rectangle(0, 0, 6, Math.Max(size.Height, outs) * CellH)
        AddHandler rail.MouseDown, AddressOf Rail_MouseDown
        AddHandler rail.MouseMove, AddressOf Rail_MouseMove
        pnl.Controls.Add(rail)
        pnl.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Encodes the tree n after row (the last row written) in postfix order: each contact a row of
    ''' byte 3 = 0 (byte 4 kind, 5 polarity, 6-7 NodeIndex, 8 NodeCompare, 9-12 NodeValue, low byte
    ''' first), each join a row of byte 3 = 1 (series) or 2 (parallel) that joins the two trees
    ''' before it. Adds the instruction list to tempStr and marks the items contacts use.
    ''' </summary>
    Public Shared Sub LaddertoI(ByVal n As PLC_Condition_Node, ByVal data(,) As Byte, ByRef row As Short)
        If n.NodeJoin <> 0 Then
            LaddertoI(n.LeftNode, data, row)
            LaddertoI(n.RightNode, data, row)
        End If
        row += 1S
        data(row, 0) = (row + 1) And &HFF
        data(row, 1) = (row + 1) >> 8
        data(row, 2) = 1
        data(row, 3) = n.NodeJoin
        If n.NodeJoin <> 0 Then
            If n.NodeJoin = 1 Then
                tempStr &= "ANB" & vbCrLf
            Else
                tempStr &= "ORB" & vbCrLf
            End If
            Exit Sub
        End If
        data(row, 4) = n.NodeConditionType
        data(row, 5) = n.NodePolarity
        data(row, 6) = n.NodeIndex And &HFF
        data(row, 7) = n.NodeIndex >> 8
        data(row, 8) = n.NodeCompare
        For i As Integer = 0 To 3
            data(row, 9 + i) = (n.NodeValue >> (8 * i)) And &HFF
        Next
        If n.NodePolarity = Enum_NodePolarity.NormallyOpen Then
            tempStr &= "LD " & n.LblTop.Text & vbCrLf
        Else
            tempStr &= "LDN " & n.LblTop.Text & vbCrLf
        End If
        Select Case n.NodeConditionType
            Case Enum_NodeConditionType.Flag
                PLC_Debug_Use_Flag(n.NodeIndex) = True
            Case Enum_NodeConditionType.Counter
                PLC_Debug_Use_Counter(n.NodeIndex) = True
            Case Enum_NodeConditionType.Timer
                PLC_Debug_Use_Timer(n.NodeIndex) = True
            Case Enum_NodeConditionType.Variable
                PLC_Debug_Use_Variable(n.NodeIndex) = True
            Case Enum_NodeConditionType.CycleTimer
                PLC_Debug_Use_CycleTimer(n.NodeIndex) = True
            Case Enum_NodeConditionType.CommRT
                PLC_Debug_Use_CommRT(n.NodeIndex) = True
        End Select
    End Sub
#End Region

End Class
