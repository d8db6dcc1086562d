' Edits a ladder program as a vertical list in FLPMain of rung panels, text labels and variable
' blocks, built by drag and drop from two tool strips of contacts and outputs and from the label
' and variable buttons. Every drag starts the same way: a MouseDown handler stores a small
' rectangle, MouseMove starts DoDragDrop once the pointer leaves it, and the FLPMain handlers show
' the PicLine marker and then insert or reorder on drop. WriteValue encodes the controls, in
' display order, into PLC_Logic_Data at 16 bytes a row and sets PLC_Count. DrawLadder decodes such
' rows back into controls. Load draws from PLC_Logic_Data and TSBOpen fills it from a file, while
' EnabledChanged and FormClosed write back, with ReadValueFlag choosing which direction runs.
Imports NorleNix

Public Class Frm_PLC
    ''' <summary>
    ''' Shared by every drag source on the form. The MouseDown handlers set it around the press
    ''' point and MouseUp empties it; while it is Rectangle.Empty, no MouseMove handler starts a
    ''' drag.
    ''' </summary>
    Dim dragBoxFromMouseDown As Rectangle
    ''' <summary>
    ''' Working-area origin, taken each time a drag starts. The QueryContinueDrag handlers subtract
    ''' it from the pointer position before comparing with the form's desktop bounds.
    ''' </summary>
    Dim screenOffset As Point
    ''' <summary>
    ''' Late-bound control next to which a drop lands. DragEnter sets it to the last control,
    ''' DragOver sets it to the control under the pointer, and DragDrop reads its child index
    ''' together with InsertLocation.
    ''' </summary>
    Dim WillInsertOBJ
    Public PNLList As New List(Of Panel)

    Dim tempi As Integer

    ''' <summary>
    ''' Only MouseDown of the two block buttons is wired here. Their MouseMove, MouseUp and
    ''' QueryContinueDrag come through Handles clauses, and every MouseDown handler ends in
    ''' PLC_FlagTest_MouseDown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler PLC_NewLabel.MouseDown, AddressOf PLC_NewLabel_MouseDown
        AddHandler PLC_NewVariable.MouseDown, AddressOf PLC_NewVariable_MouseDown
    End Sub

    ''' <summary>
    ''' With ReadValueFlag set, re-enabling the form redraws the ladder from PLC_Logic_Data once, and
    ''' clears the flag, so that later changes of Enabled (a modal dialog, under Mono) keep the edits.
    ''' With it clear, any change of Enabled writes the editor back into PLC_Logic_Data.
    ''' </summary>
    Private Sub Frm_PLC_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
        If Define_9500N.ReadValueFlag = True Then
            If Me.Enabled = True Then
                ' -1 makes DrawLadder take PLC_Count as the row count, so exactly the rows just
                ' loaded are drawn.
                DrawLadder(PLC_Logic_Data, -1)
                Define_9500N.ReadValueFlag = False
            End If
        Else
            ' WriteValue replaces PLC_Logic_Data with a fresh array on each call, so afterwards
            ' its contents come only from the editor's controls.
            Call WriteValue()
        End If
    End Sub
    Private Sub Frm_PLC_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the EditPLC flag that Load set, then encodes the ladder once more so
        ' PLC_Logic_Data and PLC_Count hold the final edits after the form is gone.
        Define_9500N.ComCmd_Loc.EditPLC = False
        Call WriteValue()

        ' Reading the m_ field of My.Forms tests whether the default test form exists without
        ' creating it, which naming Frm_PLC_Test directly would do.
        If My.Forms.m_Frm_PLC_Test IsNot Nothing Then
            Frm_PLC_Test.Close()
        End If

        ' Detaches the same five handlers per button that Load attached, so a handler added in
        ' Load also needs its RemoveHandler here.
        Dim tsb As ToolStripButton
        For Each tsb In ToolStrip1.Items
            RemoveHandler tsb.MouseDown, AddressOf PLC_FlagTest_MouseDown
            RemoveHandler tsb.MouseMove, AddressOf PLC_FlagTest_MouseMove
            RemoveHandler tsb.MouseUp, AddressOf PLC_FlagTest_MouseUp
            RemoveHandler tsb.GiveFeedback, AddressOf PLC_FlagTest_GiveFeedback
            RemoveHandler tsb.QueryContinueDrag, AddressOf PLC_FlagTest_QueryContinueDrag
        Next
        For Each tsb In ToolStrip2.Items
            RemoveHandler tsb.MouseDown, AddressOf PLC_OUT_MouseDown
            RemoveHandler tsb.MouseMove, AddressOf PLC_OUT_MouseMove
            RemoveHandler tsb.MouseUp, AddressOf PLC_OUT_MouseUp
            RemoveHandler tsb.GiveFeedback, AddressOf PLC_OUT_GiveFeedback
            RemoveHandler tsb.QueryContinueDrag, AddressOf PLC_OUT_QueryContinueDrag
        Next
    End Sub
    Private Sub Frm_PLC_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Set before anything else and cleared in FormClosed, so EditPLC is True while this editor
        ' is loaded.
        Define_9500N.ComCmd_Loc.EditPLC = True

        ' Tooltips are localized first, and the loops below then attach the drag handlers. Every
        ' item of ToolStrip1 and ToolStrip2 must be a ToolStripButton, because the loop variable
        ' casts each item to that type.
        Call Linguister()
        Dim tsb As ToolStripButton
        ' ToolStrip1 holds the contact buttons, whose MouseMove builds a PLC_Condition_Node for
        ' the drag.
        For Each tsb In ToolStrip1.Items
            tsb.AllowDrop = True
            AddHandler tsb.MouseDown, AddressOf PLC_FlagTest_MouseDown
            AddHandler tsb.MouseMove, AddressOf PLC_FlagTest_MouseMove
            AddHandler tsb.MouseUp, AddressOf PLC_FlagTest_MouseUp
            AddHandler tsb.GiveFeedback, AddressOf PLC_FlagTest_GiveFeedback
            AddHandler tsb.QueryContinueDrag, AddressOf PLC_FlagTest_QueryContinueDrag
        Next

        ' ToolStrip2 holds the output buttons, whose MouseMove builds a PLC_OUT_Node instead.
        For Each tsb In ToolStrip2.Items
            tsb.AllowDrop = True
            AddHandler tsb.MouseDown, AddressOf PLC_OUT_MouseDown
            AddHandler tsb.MouseMove, AddressOf PLC_OUT_MouseMove
            AddHandler tsb.MouseUp, AddressOf PLC_OUT_MouseUp
            AddHandler tsb.GiveFeedback, AddressOf PLC_OUT_GiveFeedback
            AddHandler tsb.QueryContinueDrag, AddressOf PLC_OUT_QueryContinueDrag
        Next

        PLC_NewLabel.AllowDrop = True
        PLC_NewVariable.AllowDrop = True
        ' AllowDrop on FLPMain and on the marker lets a drop land in the free area or on PicLine
        ' itself. Both feed the same DragOver and DragDrop handlers.
        FLPMain.AllowDrop = True
        PicLine.AllowDrop = True
        ' The marker starts at the editor's top left, the same place DragEnter uses when FLPMain
        ' is empty.
        PicLine.Location = New Point(5, 0)
        PicLine.BringToFront()

        ' MarkLine now refers to the same PictureBox, so both names move one marker.
        MarkLine = PicLine

        ' Draws the stored program on opening. Later changes of Enabled write it back while
        ' ReadValueFlag is clear.
        DrawLadder(PLC_Logic_Data, -1)
    End Sub
#Region "拖动控件"
#Region "Transcendent DragDrop"
    ''' <summary>
    ''' Drags an existing label or variable block by its grip picture. The grip's Tag holds the
    ''' block, set in AddBlock or when a palette drag created the block. Only Move is offered, so
    ''' DragOver picks the move cursor and DragDrop reorders the block instead of inserting a new
    ''' one.
    ''' </summary>
    Public Sub PLC_Block_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Mouse travelled as long as the drag target, possibly far enough to want to start drag.
            If (dragBoxFromMouseDown <> Rectangle.Empty And (Not (dragBoxFromMouseDown.Contains(e.X, e.Y)))) Then
                ' Proceed with drag and drop, passing in the list item.
                Try

                Catch
                Finally
                    ' Stored for the QueryContinueDrag bounds check, which compares the pointer
                    ' with the form in working-area coordinates.
                    screenOffset = SystemInformation.WorkingArea.Location

                    Dim dropEffect As DragDropEffects
                    Dim dragObject As Object
                    dragObject = CType(sender, PictureBox).Tag
                    ' DoDragDrop blocks until the drop ends and returns the effect the target last
                    ' set.
                    dropEffect = PLC_FlagTest.DoDragDrop(dragObject, DragDropEffects.Move)

                    ' None means nothing accepted the block or the drag was cancelled. The block
                    ' keeps its place and only the marker is hidden.
                    If dropEffect = DragDropEffects.None Then
                        PicLine.Visible = False
                    End If
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Empties the shared rectangle, so a later move with the button held needs a fresh MouseDown
    ''' before any drag starts.
    ''' </summary>
    Public Sub PLC_Block_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
#End Region
#Region "双击拖动"
    ''' <summary>
    ''' Builds a new normally open contact whose condition type comes from the pressed button, and
    ''' offers it as a Copy drag. A contact dropped on the free area of FLPMain opens the condition
    ''' dialog in FLPMain_DragDrop, which decides whether the node is kept.
    ''' </summary>
    Private Sub PLC_FlagTest_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Mouse travelled as long as the drag target, possibly far enough to want to start drag.
            If (dragBoxFromMouseDown <> Rectangle.Empty And (Not (dragBoxFromMouseDown.Contains(e.X, e.Y)))) Then
                ' Proceed with drag and drop, passing in the list item.
                Try

                Catch
                Finally
                    screenOffset = SystemInformation.WorkingArea.Location

                    Dim dropEffect As DragDropEffects
                    Dim newNode As New PLC_Condition_Node
                    newNode.NodePolarity = Enum_NodePolarity.NormallyOpen
                    ' sender.name is late-bound. A ToolStrip1 button whose name matches none of
                    ' these cases leaves NodeConditionType as the new node had it.
                    Select Case sender.name
                        Case PLC_FlagTest.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Flag
                        Case PLC_Counter.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Counter
                        Case PLC_Timer.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Timer
                        Case PLC_Instrument.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Instrument
                        Case PLC_Variable.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Variable

                        Case PLC_Time.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Time
                        Case PLC_DayOfWeek.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.DayOfWeek
                        Case PLC_DayOfMonth.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.DayOfMonth
                        Case PLC_Week.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.WeekInMonth
                        Case PLC_Month.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Month
                        Case PLC_Year.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Year

                        Case PLC_Button.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.ButtonPress

                        Case PLC_Parameter.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.Parameter

                        Case PLC_CycleTimer.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.CycleTimer

                        Case PLC_CommRT.Name
                            newNode.NodeConditionType = Enum_NodeConditionType.CommRT

                    End Select
                    newNode.LblTop.Text = ""

                    ' The drag is started from PLC_FlagTest whichever contact button was pressed,
                    ' so the events of that one button accompany every contact drag.
                    dropEffect = PLC_FlagTest.DoDragDrop(newNode, DragDropEffects.Copy)
                    ' FLPMain_DragDrop also produces None when it cancels the effect after the
                    ' condition dialog is not confirmed. A rejected dialog therefore ends here:
                    ' the shared drag state on PLC_Condition_Node is reset and the unused node is
                    ' disposed.
                    If dropEffect = DragDropEffects.None Then
                        PLC_Condition_Node.EnterOtherMove = False
                        PLC_Condition_Node.DragNode = Nothing
                        If newNode IsNot Nothing Then
                            newNode.Dispose()
                        End If
                        PicLine.Visible = False
                    End If
                End Try

            End If
        End If
    End Sub
    Private Sub PLC_FlagTest_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Reset the drag rectangle when the mouse button is raised.
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
    Private Sub PLC_FlagTest_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)
    End Sub
    Private Sub PLC_FlagTest_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs)

    End Sub

    ''' <summary>
    ''' Starts drags in the same way as the contact palette, but builds a PLC_OUT_Node from the
    ''' output button. FLPMain's handlers leave the effect at None for this type, so dropping an
    ''' output on the free area returns None and the node is disposed.
    ''' </summary>
    Private Sub PLC_OUT_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Mouse travelled as long as the drag target, possibly far enough to want to start drag.
            If (dragBoxFromMouseDown <> Rectangle.Empty And (Not (dragBoxFromMouseDown.Contains(e.X, e.Y)))) Then
                ' Proceed with drag and drop, passing in the list item.
                Try

                Catch
                Finally
                    screenOffset = SystemInformation.WorkingArea.Location


                    Dim dropEffect As DragDropEffects
                    Dim newOut As New PLC_OUT_Node
                    Select Case sender.name
                        Case SetFlag.Name
                            newOut.OUTType = Enum_OutType.SetFlag
                        Case ResetFlag.Name
                            newOut.OUTType = Enum_OutType.ResetFlag
                        Case ToggleFlag.Name
                            newOut.OUTType = Enum_OutType.ToggleFlag
                        Case DriveFlag.Name
                            newOut.OUTType = Enum_OutType.DriveFlag
                        Case IncrementCounter.Name
                            newOut.OUTType = Enum_OutType.IncrementCounter
                        Case DecrementCounter.Name
                            newOut.OUTType = Enum_OutType.DecrementCounter
                        Case ResetCounter.Name
                            newOut.OUTType = Enum_OutType.ResetCounter
                        Case Delay.Name
                            newOut.OUTType = Enum_OutType.TimerDelay
                        Case TriggerFunction.Name
                            newOut.OUTType = Enum_OutType.TriggerFunction
                        Case ResetAlarm.Name
                            newOut.OUTType = Enum_OutType.ResetAlarm

                        Case Out_Parameter.Name
                            newOut.OUTType = Enum_OutType.Parameter
                        Case Out_CycleTimer.Name
                            newOut.OUTType = Enum_OutType.CycleTimer
                        Case Out_CommRT.Name
                            newOut.OUTType = Enum_OutType.CommRT
                    End Select

                    ' Unlike the contacts, the pressed button itself is the drag source, so its
                    ' PLC_OUT_QueryContinueDrag runs during the drag.
                    dropEffect = CType(sender, ToolStripButton).DoDragDrop(newOut, DragDropEffects.Copy)
                    If dropEffect = DragDropEffects.None Then
                        PLC_Condition_Node.EnterOtherMove = False
                        PLC_Condition_Node.DragNode = Nothing
                        newOut.Dispose()
                        PicLine.Visible = False
                    End If

                End Try
            End If
        End If

    End Sub
    Private Sub PLC_OUT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Reset the drag rectangle when the mouse button is raised.
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
    Private Sub PLC_OUT_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)
    End Sub
    ''' <summary>
    ''' Runs repeatedly while the drag lasts and cancels it once the pointer, shifted by the
    ''' working-area origin, is left of, right of, above or below the form's desktop bounds.
    ''' Example: with a working area starting at (0, 0) and a form spanning x 100 to 900, a pointer
    ''' at x 950 cancels the drag and hides the marker.
    ''' </summary>
    Private Sub PLC_OUT_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs)
        Dim tsbSender As ToolStripButton = DirectCast(sender, ToolStripButton)
        If tsbSender IsNot Nothing Then
            Dim parentForm As Form = tsbSender.GetCurrentParent().FindForm()
            If (MousePosition.X - screenOffset.X) < parentForm.DesktopBounds.Left Or (MousePosition.X - screenOffset.X) > parentForm.DesktopBounds.Right Or (MousePosition.Y - screenOffset.Y) < parentForm.DesktopBounds.Top Or (MousePosition.Y - screenOffset.Y) > parentForm.DesktopBounds.Bottom Then
                e.Action = DragAction.Cancel
                PicLine.Visible = False
            End If
        End If

    End Sub
#End Region
#Region "FLPMain DRAG"
    ''' <summary>
    ''' Refuses any data that is not a contact, label, variable or rung panel by leaving the effect
    ''' unset. For accepted data it places the marker after the last control, or at the top of an
    ''' empty editor, so a drop with no further movement appends.
    ''' </summary>
    Private Sub FLPMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FLPMain.DragEnter

        If Not e.Data.GetDataPresent(GetType(PLC_Condition_Node)) And Not e.Data.GetDataPresent(GetType(PLC_Label)) And Not e.Data.GetDataPresent(GetType(PLC_Variable)) And Not e.Data.GetDataPresent(GetType(Panel)) Then
            Exit Sub
        End If
        If FLPMain.Controls.Count = 0 Then
            PicLine.Location = New Point(5, 0)
            PicLine.Visible = True
            PicLine.BringToFront()
        Else
            SetPicLineLocation(FLPMain.Controls(FLPMain.Controls.Count - 1), 1)
            WillInsertOBJ = FLPMain.Controls(FLPMain.Controls.Count - 1)

        End If

        ' The same three PLC_Condition_Node calls also run in DragOver, so they repeat on every
        ' pointer move over the editor, not only on entering it.
        PLC_Condition_Node.RightPnlLeave = False
        PLC_Condition_Node.MoveCoverDragNode()
        PLC_Condition_Node.MovePnlNoDeleteNode()
    End Sub
    ''' <summary>
    ''' Shared by FLPMain, PicLine, each rung panel and each block, so sender tells what the pointer
    ''' is over. It reads the dragged object and picks the cursor effect. It then moves the marker
    ''' to the upper or lower half of the control under the pointer and scrolls FLPMain when the
    ''' pointer nears an edge.
    ''' </summary>
    Public Sub FLPMain_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FLPMain.DragOver, PicLine.DragOver
        Dim clientPoint As Point, clientPointFLP As Point, FLPPoint As Point


        Dim dragged As Object
        If e.Data.GetDataPresent(GetType(PLC_Condition_Node)) Then
            dragged = e.Data.GetData(GetType(PLC_Condition_Node))
        ElseIf e.Data.GetDataPresent(GetType(PLC_Label)) Then
            dragged = e.Data.GetData(GetType(PLC_Label))
        ElseIf e.Data.GetDataPresent(GetType(PLC_Variable)) Then
            dragged = e.Data.GetData(GetType(PLC_Variable))
        ElseIf e.Data.GetDataPresent(GetType(Panel)) Then
            dragged = e.Data.GetData(GetType(Panel))
        Else : Exit Sub
        End If

        PLC_Condition_Node.RightPnlLeave = False
        PLC_Condition_Node.MoveCoverDragNode()  '设定Cover遮挡层不可见
        PLC_Condition_Node.MovePnlNoDeleteNode() '启动异常恢复

        ' Palette drags offer only Copy and block drags from PLC_Block_MouseMove offer only Move,
        ' so the result follows the source: Copy when offered, else Move, else None, which refuses
        ' the drop.
        If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then

            ' Show the copy cursor
            e.Effect = DragDropEffects.Copy

            ' Otherwise, if the source allows it, display the move cursor.
        ElseIf (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
            e.Effect = DragDropEffects.Move

        Else


            e.Effect = DragDropEffects.None

        End If

        ' Over the marker itself, WillInsertOBJ and InsertLocation keep their last values, so a
        ' drop on PicLine lands where the marker already shows.
        If sender Is PicLine Then
            PicLine.Visible = True
            Exit Sub
        End If

        ' FLPMain as sender means the pointer is over the free area, so the target chosen by
        ' DragEnter or an earlier DragOver stays.
        If Not FLPMain.Equals(sender) Then
            ' Hovering over the dragged control itself would place it relative to itself, so the
            ' marker and the insertion target are left where they were.
            If sender Is dragged Then
                Exit Sub
            End If
            WillInsertOBJ = sender

            ' Example: for a control 40 pixels high, a pointer at client Y 15 is below 20 (Height
            ' / 2, a floating division in Visual Basic). The marker goes to the upper edge and the
            ' drop goes before the control; at Y 25 it goes after it.
            clientPoint = WillInsertOBJ.PointToClient(New Point(e.X, e.Y))
            If clientPoint.Y < WillInsertOBJ.Height / 2 Then
                SetPicLineLocation(WillInsertOBJ, 0)
            Else
                SetPicLineLocation(WillInsertOBJ, 1)
            End If
        End If


        ' Auto-scroll: DragOver keeps firing while the pointer rests, so within 30 pixels of the
        ' bottom or top edge the view keeps moving by SmallChange per event, clamped to Maximum
        ' and Minimum. The horizontal block below does the same for the right and left edges.
        If FLPMain.VerticalScroll.Visible Then

            clientPointFLP = FLPMain.PointToClient(New Point(e.X, e.Y))

            If clientPointFLP.Y > FLPMain.Height - 30 Then
                If FLPMain.VerticalScroll.Value < FLPMain.VerticalScroll.Maximum Then
                    FLPMain.VerticalScroll.Value = Math.Min(FLPMain.VerticalScroll.Value + FLPMain.VerticalScroll.SmallChange, FLPMain.VerticalScroll.Maximum)
                End If
            ElseIf clientPointFLP.Y < 30 Then
                If FLPMain.VerticalScroll.Value > FLPMain.VerticalScroll.Minimum Then
                    FLPMain.VerticalScroll.Value = Math.Max(FLPMain.VerticalScroll.Value - FLPMain.VerticalScroll.SmallChange, FLPMain.VerticalScroll.Minimum)
                End If
            End If

        End If

        If FLPMain.HorizontalScroll.Visible Then
            FLPPoint = FLPMain.PointToClient(New Point(e.X, e.Y))

            If FLPPoint.X > FLPMain.Width - 30 Then
                If FLPMain.HorizontalScroll.Value < FLPMain.HorizontalScroll.Maximum Then
                    FLPMain.HorizontalScroll.Value = Math.Min(FLPMain.HorizontalScroll.Value + FLPMain.HorizontalScroll.SmallChange, FLPMain.HorizontalScroll.Maximum)
                End If
            ElseIf FLPPoint.X < 30 Then
                If FLPMain.HorizontalScroll.Value > FLPMain.HorizontalScroll.Minimum Then
                    FLPMain.HorizontalScroll.Value = Math.Max(FLPMain.HorizontalScroll.Value - FLPMain.HorizontalScroll.SmallChange, FLPMain.HorizontalScroll.Minimum)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Also shared by PicLine, the rung panels and the blocks. Each of the four data types has its
    ''' own block: a contact becomes a new rung at the marker, labels and variables are inserted or
    ''' reordered, and a rung panel is only reordered. The position comes from WillInsertOBJ and
    ''' InsertLocation as last set by DragEnter or DragOver.
    ''' </summary>
    Public Sub FLPMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FLPMain.DragDrop, PicLine.DragDrop
        If e.Data.GetDataPresent(GetType(PLC_Condition_Node)) Then
            Dim MoveNode As PLC_Condition_Node = e.Data.GetData(GetType(PLC_Condition_Node))

            ' A Copy drop comes from the contact palette, so the node is edited in
            ' Frm_PLC_Condition first. Any result other than OK turns the effect to None, which
            ' skips the insertion below and makes the drag source dispose the node.
            If e.Effect = DragDropEffects.Copy Then
                Frm_PLC_Condition.EditNode = MoveNode
                Frm_PLC_Condition.ShowDialog()
                If Frm_PLC_Condition.DialogResult <> Windows.Forms.DialogResult.OK Then
                    e.Effect = DragDropEffects.None
                End If
                Frm_PLC_Condition.Close()
            End If

            If e.Effect = DragDropEffects.Copy Or e.Effect = DragDropEffects.Move Then
                ' A contact dropped here is not merged into an existing rung. It gets its own new
                ' rung panel, placed before or after WillInsertOBJ.
                Dim PNL As Panel = NewRung()
                Dim frminfo As PLC_Information = PNL.Tag

                If FLPMain.Controls.Count = 0 Then
                    FLPMain.Controls.Add(PNL)
                    frminfo.InsertToInfoList(0)

                Else
                    FLPMain.Controls.Add(PNL)
                    ' Add appends the panel, then SetChildIndex moves it to the marker. Example:
                    ' with [A, B, C] and the marker after B (index 1, InsertLocation 1), the panel
                    ' goes to index 2, giving [A, B, panel, C].
                    FLPMain.Controls.SetChildIndex(PNL, FLPMain.Controls.IndexOf(WillInsertOBJ) + InsertLocation)
                    frminfo.InsertToInfoList(FLPMain.Controls.GetChildIndex(PNL))
                End If


                ' A Move drop takes a contact out of an existing rung. If the contact had a parent
                ' join, its old panel is read before MoveMyself changes the tree, and that rung is
                ' then laid out again from its first leaf.
                If e.Effect = DragDropEffects.Move Then
                    If MoveNode.ParentNode IsNot Nothing Then
                        Dim Target_PNL As Panel = MoveNode.Parent
                        MoveNode.MoveMyself()
                        Dim Target_FRM As PLC_Information = PLC_Information.FindInfoClass(Target_PNL)
                        Dim Target_LNode As PLC_Condition_Node = Target_FRM.FirstLeafNode
                        Target_LNode.MiddleTreeToLadder(Target_LNode, Target_PNL)
                    Else
                        MoveNode.MoveMyself()
                    End If

                End If
                PLC_Condition_Node.CurrentNode = MoveNode  'CurrentNode只能赋值为叶节点
                ' The dropped contact becomes the red selection, so Delete or Backspace in
                ' Frm_PLC_KeyDown acts on it next.
                MoveNode.SetNodeColor(Enum_NodeColor.Red)
                MoveNode.MiddleTreeToLadder(MoveNode, PNL)
                PicLine.Visible = False
                SetFLPMainVerticalScrollBottom(MoveNode.Parent)
            End If
            ' Cleared whatever the effect, including a refused drop, so no later drag finds this
            ' node still recorded as the dragged one.
            PLC_Condition_Node.DragNode = Nothing
        End If

        If e.Data.GetDataPresent(GetType(PLC_Label)) Then

            Dim MoveLabel As PLC_Label = e.Data.GetData(GetType(PLC_Label))
            MoveLabel.Margin = New Padding(0)
            MoveLabel.AllowDrop = True
            ' A label moved again already has these handlers: each is attached once.
            RemoveHandler MoveLabel.DragOver, AddressOf FLPMain_DragOver
            RemoveHandler MoveLabel.DragDrop, AddressOf FLPMain_DragDrop
            RemoveHandler MoveLabel.DragLeave, AddressOf FLPMain_DragLeave
            AddHandler MoveLabel.DragOver, AddressOf FLPMain_DragOver
            AddHandler MoveLabel.DragDrop, AddressOf FLPMain_DragDrop
            AddHandler MoveLabel.DragLeave, AddressOf FLPMain_DragLeave

            ' Copy is a new label from PLC_NewLabel, inserted the same way as a new rung. Move is
            ' a label already in the editor, which is only reordered.
            If e.Effect = DragDropEffects.Copy Then
                If FLPMain.Controls.Count = 0 Then
                    FLPMain.Controls.Add(MoveLabel)
                Else
                    FLPMain.Controls.Add(MoveLabel)
                    FLPMain.Controls.SetChildIndex(MoveLabel, FLPMain.Controls.IndexOf(WillInsertOBJ) + InsertLocation)
                End If
            ElseIf e.Effect = DragDropEffects.Move Then
                ' SetChildIndex takes the item out and reinserts it, so moving down past the
                ' target shifts the target up by one. Example with [A, B, C, D]: A before C has
                ' oldf 0 and newf 2 and ends at index 1, giving [B, A, C, D]. D before B ends at
                ' 1. A after C ends at 2, giving [B, C, A, D]. D after A ends at 1.
                Dim oldf As Integer = FLPMain.Controls.GetChildIndex(MoveLabel)
                Dim newf As Integer = FLPMain.Controls.GetChildIndex(WillInsertOBJ)
                If InsertLocation = 0 Then
                    If newf = 0 Then
                        FLPMain.Controls.SetChildIndex(MoveLabel, 0)
                    ElseIf oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MoveLabel, newf)
                    Else
                        FLPMain.Controls.SetChildIndex(MoveLabel, newf - 1)
                    End If
                Else
                    ' If DragEnter chose the moved label itself as target, with InsertLocation 1,
                    ' then oldf equals newf and this branch leaves the index unchanged.
                    If oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MoveLabel, newf + 1)
                    Else
                        FLPMain.Controls.SetChildIndex(MoveLabel, newf)
                    End If
                End If

            End If
            SetFLPMainVerticalScrollBottom(MoveLabel)
            PicLine.Visible = False
        End If

        If e.Data.GetDataPresent(GetType(PLC_Variable)) Then

            ' Same steps as for a label: handlers are replaced rather than stacked, and the index
            ' arithmetic below is identical.
            Dim MoveVariable As PLC_Variable = e.Data.GetData(GetType(PLC_Variable))
            MoveVariable.Margin = New Padding(0)
            MoveVariable.AllowDrop = True
            RemoveHandler MoveVariable.DragOver, AddressOf FLPMain_DragOver
            RemoveHandler MoveVariable.DragDrop, AddressOf FLPMain_DragDrop
            RemoveHandler MoveVariable.DragLeave, AddressOf FLPMain_DragLeave
            AddHandler MoveVariable.DragOver, AddressOf FLPMain_DragOver
            AddHandler MoveVariable.DragDrop, AddressOf FLPMain_DragDrop
            AddHandler MoveVariable.DragLeave, AddressOf FLPMain_DragLeave

            If e.Effect = DragDropEffects.Copy Then
                If FLPMain.Controls.Count = 0 Then
                    FLPMain.Controls.Add(MoveVariable)
                Else
                    FLPMain.Controls.Add(MoveVariable)
                    FLPMain.Controls.SetChildIndex(MoveVariable, FLPMain.Controls.IndexOf(WillInsertOBJ) + InsertLocation)
                End If
            ElseIf e.Effect = DragDropEffects.Move Then
                Dim oldf As Integer = FLPMain.Controls.GetChildIndex(MoveVariable)
                Dim newf As Integer = FLPMain.Controls.GetChildIndex(WillInsertOBJ)
                If InsertLocation = 0 Then
                    If newf = 0 Then
                        FLPMain.Controls.SetChildIndex(MoveVariable, 0)
                    ElseIf oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MoveVariable, newf)
                    Else
                        FLPMain.Controls.SetChildIndex(MoveVariable, newf - 1)
                    End If
                Else
                    If oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MoveVariable, newf + 1)
                    Else
                        FLPMain.Controls.SetChildIndex(MoveVariable, newf)
                    End If
                End If

            End If
            SetFLPMainVerticalScrollBottom(MoveVariable)
            PicLine.Visible = False
        End If


        ' A rung panel is only reordered, using the same index arithmetic as a label. A Copy of a
        ' Panel changes nothing apart from hiding the marker.
        If e.Data.GetDataPresent(GetType(Panel)) Then
            If e.Effect = DragDropEffects.Move Then
                Dim MovePNL As Panel = e.Data.GetData(GetType(Panel))
                Dim oldf As Integer = FLPMain.Controls.GetChildIndex(MovePNL)
                Dim newf As Integer = FLPMain.Controls.GetChildIndex(WillInsertOBJ)
                If InsertLocation = 0 Then
                    If newf = 0 Then
                        FLPMain.Controls.SetChildIndex(MovePNL, 0)
                    ElseIf oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MovePNL, newf)
                    Else
                        FLPMain.Controls.SetChildIndex(MovePNL, newf - 1)
                    End If
                Else
                    If oldf > newf Then
                        FLPMain.Controls.SetChildIndex(MovePNL, newf + 1)
                    Else
                        FLPMain.Controls.SetChildIndex(MovePNL, newf)
                    End If
                End If
            End If
            PicLine.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Hides the marker whenever the pointer leaves the editor, a rung or a block. The next
    ''' control's DragOver shows it again.
    ''' </summary>
    Public Sub FLPMain_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FLPMain.DragLeave, PicLine.DragLeave
        PicLine.Visible = False
    End Sub
    ''' <summary>
    ''' Attached to each rung panel in NewRung, so clicking a rung's background marks that rung.
    ''' </summary>
    Public Sub Panels_Click(sender As Object, e As System.EventArgs)
        SetGridBackground(sender)
    End Sub
#End Region
#End Region
    ''' <summary>
    ''' Delete and Backspace remove the selected contact and also the selected output, when there is
    ''' one. Each selection is cleared afterwards, so a second key press does nothing until
    ''' something new is selected.
    ''' </summary>
    Private Sub Frm_PLC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyValue = Keys.Delete Or e.KeyValue = Keys.Back Then
            If PLC_Condition_Node.CurrentNode IsNot Nothing Then
                PLC_Condition_Node.CurrentNode.DeleteMyself()
                PLC_Condition_Node.CurrentNode = Nothing
            End If
            If PLC_OUT_Node.CurrentOUT IsNot Nothing Then
                PLC_OUT_Node.CurrentOUT.DeleteMyself()
                PLC_OUT_Node.CurrentOUT = Nothing
            End If
        End If

    End Sub
    ''' <summary>
    ''' Creates a label for a Copy drag and gives its grip the block drag handlers before the drop,
    ''' so the label can be moved as soon as FLPMain_DragDrop has placed it. A refused drop disposes
    ''' it.
    ''' </summary>
    Private Sub PLC_NewLabel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PLC_NewLabel.MouseMove
        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Mouse travelled as long as the drag target, possibly far enough to want to start drag.
            If (dragBoxFromMouseDown <> Rectangle.Empty And (Not (dragBoxFromMouseDown.Contains(e.X, e.Y)))) Then
                ' Proceed with drag and drop, passing in the list item.
                Try

                Catch
                Finally
                    screenOffset = SystemInformation.WorkingArea.Location

                    Dim dropEffect As DragDropEffects
                    Dim newLabel As New PLC_Label
                    newLabel.PicMove.Tag = newLabel
                    AddHandler newLabel.PicMove.MouseDown, AddressOf PLC_Block_MouseDown
                    AddHandler newLabel.PicMove.MouseMove, AddressOf PLC_Block_MouseMove
                    AddHandler newLabel.PicMove.MouseUp, AddressOf PLC_Block_MouseUp
                    dropEffect = PLC_NewLabel.DoDragDrop(newLabel, DragDropEffects.Copy)
                    If dropEffect = DragDropEffects.None Then
                        If newLabel IsNot Nothing Then
                            newLabel.Dispose()
                        End If
                        PicLine.Visible = False
                    End If
                End Try

            End If
        End If
    End Sub
    Private Sub PLC_NewLabel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PLC_NewLabel.MouseUp
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub
    ''' <summary>
    ''' Same bounds check as PLC_OUT_QueryContinueDrag, for a drag started from PLC_NewLabel.
    ''' </summary>
    Private Sub PLC_NewLabel_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles PLC_NewLabel.QueryContinueDrag
        Dim tsbSender As ToolStripButton = DirectCast(sender, ToolStripButton)
        If tsbSender IsNot Nothing Then
            Dim parentForm As Form = tsbSender.GetCurrentParent().FindForm()
            If (MousePosition.X - screenOffset.X) < parentForm.DesktopBounds.Left Or (MousePosition.X - screenOffset.X) > parentForm.DesktopBounds.Right Or (MousePosition.Y - screenOffset.Y) < parentForm.DesktopBounds.Top Or (MousePosition.Y - screenOffset.Y) > parentForm.DesktopBounds.Bottom Then
                e.Action = DragAction.Cancel
                PicLine.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the label button, but for a PLC_Variable block.
    ''' </summary>
    Private Sub PLC_NewVariable_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PLC_NewVariable.MouseMove
        If (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' Mouse travelled as long as the drag target, possibly far enough to want to start drag.
            If (dragBoxFromMouseDown <> Rectangle.Empty And (Not (dragBoxFromMouseDown.Contains(e.X, e.Y)))) Then
                ' Proceed with drag and drop, passing in the list item.
                Try

                Catch
                Finally
                    screenOffset = SystemInformation.WorkingArea.Location

                    Dim dropEffect As DragDropEffects
                    Dim newVariable As New PLC_Variable
                    newVariable.PicMove.Tag = newVariable
                    AddHandler newVariable.PicMove.MouseDown, AddressOf PLC_Block_MouseDown
                    AddHandler newVariable.PicMove.MouseMove, AddressOf PLC_Block_MouseMove
                    AddHandler newVariable.PicMove.MouseUp, AddressOf PLC_Block_MouseUp
                    dropEffect = PLC_NewVariable.DoDragDrop(newVariable, DragDropEffects.Copy)
                    If dropEffect = DragDropEffects.None Then
                        If newVariable IsNot Nothing Then
                            newVariable.Dispose()
                        End If
                        PicLine.Visible = False
                    End If
                End Try

            End If
        End If
    End Sub

    Private Sub PLC_NewVariable_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PLC_NewVariable.MouseUp
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub

    Private Sub PLC_NewVariable_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles PLC_NewVariable.QueryContinueDrag
        Dim tsbSender As ToolStripButton = DirectCast(sender, ToolStripButton)
        If tsbSender IsNot Nothing Then
            Dim parentForm As Form = tsbSender.GetCurrentParent().FindForm()
            If (MousePosition.X - screenOffset.X) < parentForm.DesktopBounds.Left Or (MousePosition.X - screenOffset.X) > parentForm.DesktopBounds.Right Or (MousePosition.Y - screenOffset.Y) < parentForm.DesktopBounds.Top Or (MousePosition.Y - screenOffset.Y) > parentForm.DesktopBounds.Bottom Then
                e.Action = DragAction.Cancel
                PicLine.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Encodes the editor into a fresh table of 690 rows of 16 bytes, in the order of FLPMain's
    ''' controls. Each row begins with its 1-based number in two bytes, low byte first, then a kind
    ''' in byte 2: 0 label, 1 ladder, 2 variable, 3 the single end row. A rung gives its contact
    ''' rows, then one row per output (byte 3 = 8), then a closing row (byte 3 = 9). PLC_Count
    ''' becomes the number of rows written, or 0 for an empty editor.
    ''' </summary>
    Private Sub WriteValue()
        ' j is the index of the last row written, so -1 means none yet. k is the row count of the
        ' label being written.
        Dim i As Integer, j As Short = -1, cc As Integer, k As Short = 0
        tempStr = ""
        ' A new array on every call: rows past the last one written stay zero, and the previous
        ' contents are gone even if encoding then fails.
        PLC_Logic_Data = New Byte(689, 15) {}
        Try

            For Each item As Object In FLPMain.Controls
                If TypeOf item Is Panel Then
                    Dim INFO As PLC_Information = PLC_Information.FindInfoClass(item)
                    ' The rung's contact tree is written from its root before its outputs, in the
                    ' postfix order that DrawLadder rebuilds with its stack.
                    PLC_Condition_Node.LaddertoI(INFO.FirstLeafNode.RootNode, PLC_Logic_Data, j)
                    For Each m As PLC_OUT_Node In INFO.PLC_OUT_NodeList
                        j += 1S
                        ' Example: j = 300 gives row number 301 = 256 + 45, so byte 0 is 45 and
                        ' byte 1 is 1.
                        PLC_Logic_Data(j, 0) = (j + 1S) And &HFF
                        PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                        PLC_Logic_Data(j, 2) = 1
                        PLC_Logic_Data(j, 3) = 8
                        ' Byte 4 is the output group (0 flags, 1 counters, 2 TimerDelay, 3
                        ' TriggerFunction, 4 ResetAlarm, 5 CycleTimer, 6 Parameter, 7 CommRT),
                        ' byte 5 the number, and byte 7 the operation within the group. CByte
                        ' throws for a number above 255, and the Catch reports that.
                        Select Case m.OUTType
                            Case Enum_OutType.SetFlag
                                PLC_Logic_Data(j, 4) = 0
                                PLC_Logic_Data(j, 5) = CByte(m.FlagValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                ' Marks the flag as used by the program. TSBDebug clears these
                                ' marks and re-encodes before opening the test form.
                                PLC_Debug_Use_Flag(m.FlagValue) = True
                            Case Enum_OutType.ResetFlag
                                PLC_Logic_Data(j, 4) = 0
                                PLC_Logic_Data(j, 5) = CByte(m.FlagValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 1
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Flag(m.FlagValue) = True
                            Case Enum_OutType.ToggleFlag
                                PLC_Logic_Data(j, 4) = 0
                                PLC_Logic_Data(j, 5) = CByte(m.FlagValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 2
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Flag(m.FlagValue) = True
                            Case Enum_OutType.DriveFlag
                                PLC_Logic_Data(j, 4) = 0
                                PLC_Logic_Data(j, 5) = CByte(m.FlagValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 3
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Flag(m.FlagValue) = True
                                '-----------------------
                            Case Enum_OutType.IncrementCounter
                                PLC_Logic_Data(j, 4) = 1
                                PLC_Logic_Data(j, 5) = CByte(m.CounterValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Counter(m.CounterValue) = True
                            Case Enum_OutType.DecrementCounter
                                PLC_Logic_Data(j, 4) = 1
                                PLC_Logic_Data(j, 5) = CByte(m.CounterValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 1
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Counter(m.CounterValue) = True
                            Case Enum_OutType.ResetCounter
                                PLC_Logic_Data(j, 4) = 1
                                PLC_Logic_Data(j, 5) = CByte(m.CounterValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 2
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Counter(m.CounterValue) = True
                                '----------------------------
                            Case Enum_OutType.TimerDelay
                                PLC_Logic_Data(j, 4) = 2
                                PLC_Logic_Data(j, 5) = CByte(m.TimerValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_Timer(m.TimerValue) = True
                            Case Enum_OutType.TriggerFunction
                                PLC_Logic_Data(j, 4) = 3
                                PLC_Logic_Data(j, 5) = CByte(m.FunValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                            Case Enum_OutType.ResetAlarm
                                PLC_Logic_Data(j, 4) = 4
                                ' The 16-bit alarm value is split low byte first: 300 gives 44 in
                                ' byte 5 and 1 in byte 6.
                                PLC_Logic_Data(j, 5) = CByte(m.AlarmValue And &HFFS)
                                PLC_Logic_Data(j, 6) = CByte((m.AlarmValue >> 8S) And &HFFS)
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next

                            ' Parameter is the one output that also carries a value: the address
                            ' goes in bytes 5 and 6 and the value in bytes 8 and 9, each low byte
                            ' first.
                            Case Enum_OutType.Parameter
                                PLC_Logic_Data(j, 4) = 6
                                PLC_Logic_Data(j, 5) = CByte(m.ParaAddress And &HFFS)
                                PLC_Logic_Data(j, 6) = CByte((m.ParaAddress >> 8S) And &HFFS)
                                PLC_Logic_Data(j, 7) = 0
                                PLC_Logic_Data(j, 8) = CByte(m.ParaValue And &HFFS)
                                PLC_Logic_Data(j, 9) = CByte((m.ParaValue >> 8S) And &HFFS)
                                For i = 10 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next

                            Case Enum_OutType.CycleTimer
                                PLC_Logic_Data(j, 4) = 5
                                PLC_Logic_Data(j, 5) = CByte(m.TimerValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                                PLC_Debug_Use_CycleTimer(m.TimerValue) = True

                            Case Enum_OutType.CommRT
                                PLC_Logic_Data(j, 4) = 7
                                ' CommRT stores its number from CounterValue, and DrawLadder reads
                                ' it back into that same field.
                                PLC_Logic_Data(j, 5) = CByte(m.CounterValue)
                                PLC_Logic_Data(j, 6) = 0
                                PLC_Logic_Data(j, 7) = 0
                                For i = 8 To 15
                                    PLC_Logic_Data(j, i) = 0
                                Next
                        End Select
                    Next
                    ' Closing row of the rung, with byte 3 = 9. DrawLadder builds the rung panel
                    ' when it reaches this row.
                    j += 1S
                    PLC_Logic_Data(j, 0) = (j + 1S) And &HFFS
                    PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                    PLC_Logic_Data(j, 2) = 1
                    PLC_Logic_Data(j, 3) = 9
                    For i = 4 To 15
                        PLC_Logic_Data(j, i) = 0
                    Next
                ElseIf TypeOf item Is PLC_Label Then
                    ' Six UTF-16 characters go in each row, high byte first, in bytes 4 to 15, and
                    ' the last row is padded with spaces. Byte 3 of every row of the label holds
                    ' the label's row count. An empty label still takes one row of spaces.
                    Dim s As Short = Len(CType(item, PLC_Label).LblText)
                    Dim m As UShort
                    If s = 0 Then
                        k = 1
                        j += 1S
                        PLC_Logic_Data(j, 0) = (j + 1S) And &HFFS
                        PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                        PLC_Logic_Data(j, 2) = 0
                        PLC_Logic_Data(j, 3) = CByte(k)
                        For cc = 0 To 5
                            PLC_Logic_Data(j, 4 + cc * 2) = AscW(" ") >> 8
                            PLC_Logic_Data(j, 4 + cc * 2 + 1) = AscW(" ") And &HFFS
                        Next
                    Else
                        ' m is the index of the label's last row, so the label takes m + 1 rows.
                        ' Example: 8 characters give m = 1, two rows, the second holding 2
                        ' characters and 4 spaces. 12 characters give 12 \ 6 = 2, reduced to 1
                        ' because 12 Mod 6 = 0, so two full rows. 6 characters give one row.
                        m = s \ 6
                        If s Mod 6 = 0 Then
                            m -= 1US
                        End If
                        Dim c As String = CType(item, PLC_Label).LblText
                        k = m + 1S
                        For i = 0 To m
                            j += 1S
                            PLC_Logic_Data(j, 0) = (j + 1S) And &HFFS
                            PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                            PLC_Logic_Data(j, 2) = 0
                            PLC_Logic_Data(j, 3) = CByte(k)
                            ' s holds the number of characters still to write; below 6, this is
                            ' the label's last, partial row.
                            If s < 6 Then
                                For cc = 0 To s Mod 6 - 1
                                    PLC_Logic_Data(j, 4 + cc * 2) = AscW(Mid(c, cc + 1, 1)) >> 8
                                    PLC_Logic_Data(j, 4 + cc * 2 + 1) = AscW(Mid(c, cc + 1, 1)) And &HFF
                                Next
                                For cc = s Mod 6 To 5
                                    PLC_Logic_Data(j, 4 + cc * 2) = AscW(" ") >> 8
                                    PLC_Logic_Data(j, 4 + cc * 2 + 1) = AscW(" ") And &HFFS
                                Next
                            Else
                                For cc = 0 To 5
                                    PLC_Logic_Data(j, 4 + cc * 2) = AscW(Mid(c, cc + 1, 1)) >> 8
                                    PLC_Logic_Data(j, 4 + cc * 2 + 1) = AscW(Mid(c, cc + 1, 1)) And &HFF
                                Next
                                ' After a full row, c keeps only its last s - 6 characters, so the
                                ' next row again starts at position 1 of c.
                                If s > 6 Then
                                    s -= 6S
                                    c = Strings.Right(c, s)
                                End If
                            End If
                        Next
                    End If
                ElseIf TypeOf item Is PLC_Variable Then
                    ' Byte 4 is the variable and byte 5 the X operand's type, with the X operand
                    ' in bytes 6 to 9, low byte first. Byte 10 is the operation, byte 11 the Y
                    ' type, and bytes 12 to 15 the Y operand. DrawLadder reads both operands back
                    ' through Word32.
                    Dim pv As PLC_Variable = item
                    j += 1S
                    PLC_Logic_Data(j, 0) = (j + 1S) And &HFFS
                    PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                    PLC_Logic_Data(j, 2) = 2
                    PLC_Logic_Data(j, 3) = 0
                    PLC_Logic_Data(j, 4) = pv.VarIndex
                    PLC_Logic_Data(j, 5) = pv.VarXType
                    ' Only the field named by the operand's type is stored. Constants and measure
                    ' indexes take four bytes, the others one or two, with the rest zero. Example:
                    ' the constant 16909060 is written as 4, 3, 2, 1.
                    Select Case pv.VarXType
                        Case Variable_Type.变量
                            PLC_Logic_Data(j, 6) = pv.VarXVarIndex
                            PLC_Logic_Data(j, 7) = 0
                            PLC_Logic_Data(j, 8) = 0
                            PLC_Logic_Data(j, 9) = 0
                        Case Variable_Type.常量
                            PLC_Logic_Data(j, 6) = pv.VarXConstValue And &HFFUL
                            PLC_Logic_Data(j, 7) = (pv.VarXConstValue >> 8) And &HFFUL
                            PLC_Logic_Data(j, 8) = (pv.VarXConstValue >> 16) And &HFFUL
                            PLC_Logic_Data(j, 9) = pv.VarXConstValue >> 24
                        Case Variable_Type.测量量
                            PLC_Logic_Data(j, 6) = pv.VarXMeasureIndex And &HFFS
                            PLC_Logic_Data(j, 7) = (pv.VarXMeasureIndex >> 8S) And &HFFS
                            PLC_Logic_Data(j, 8) = (pv.VarXMeasureIndex >> 16S) And &HFFS
                            PLC_Logic_Data(j, 9) = pv.VarXMeasureIndex >> 24S
                        Case Variable_Type.配置量
                            PLC_Logic_Data(j, 6) = pv.VarXParameterAddress And &HFFUS
                            PLC_Logic_Data(j, 7) = (pv.VarXParameterAddress >> 8) And &HFFUS
                            PLC_Logic_Data(j, 8) = 0
                            PLC_Logic_Data(j, 9) = 0
                        Case Variable_Type.通信量
                            PLC_Logic_Data(j, 6) = pv.VarXCommRTIndex And &HFFS
                            PLC_Logic_Data(j, 7) = (pv.VarXCommRTIndex >> 8S) And &HFFS
                            PLC_Logic_Data(j, 8) = 0
                            PLC_Logic_Data(j, 9) = 0
                    End Select
                    PLC_Logic_Data(j, 10) = pv.VarOperate
                    PLC_Logic_Data(j, 11) = pv.VarYType
                    Select Case pv.VarYType
                        Case Variable_Type.变量
                            PLC_Logic_Data(j, 12) = pv.VarYVarIndex
                            PLC_Logic_Data(j, 13) = 0
                            PLC_Logic_Data(j, 14) = 0
                            PLC_Logic_Data(j, 15) = 0
                        Case Variable_Type.常量
                            PLC_Logic_Data(j, 12) = pv.VarYConstValue And &HFFUL
                            PLC_Logic_Data(j, 13) = (pv.VarYConstValue >> 8) And &HFFUL
                            PLC_Logic_Data(j, 14) = (pv.VarYConstValue >> 16) And &HFFUL
                            PLC_Logic_Data(j, 15) = pv.VarYConstValue >> 24
                        Case Variable_Type.测量量
                            PLC_Logic_Data(j, 12) = pv.VarYMeasureIndex And &HFFS
                            PLC_Logic_Data(j, 13) = (pv.VarYMeasureIndex >> 8S) And &HFFS
                            PLC_Logic_Data(j, 14) = (pv.VarYMeasureIndex >> 16S) And &HFFS
                            PLC_Logic_Data(j, 15) = pv.VarYMeasureIndex >> 24S
                        Case Variable_Type.配置量
                            PLC_Logic_Data(j, 12) = pv.VarYParameterAddress And &HFFUS
                            PLC_Logic_Data(j, 13) = (pv.VarYParameterAddress >> 8) And &HFFUS
                            PLC_Logic_Data(j, 14) = 0
                            PLC_Logic_Data(j, 15) = 0
                        Case Variable_Type.通信量
                            PLC_Logic_Data(j, 12) = pv.VarYCommRTIndex And &HFFS
                            PLC_Logic_Data(j, 13) = (pv.VarYCommRTIndex >> 8S) And &HFFS
                            PLC_Logic_Data(j, 14) = 0
                            PLC_Logic_Data(j, 15) = 0
                    End Select
                End If
            Next
            ' The end row, with byte 2 = 3, is added only when some row was written. It stops
            ' DrawLadder's loop and is counted in PLC_Count. Example: one label of 2 characters
            ' gives row 0 plus end row 1, so PLC_Count is 2.
            If j <> -1S Then
                j += 1S
                PLC_Logic_Data(j, 0) = (j + 1S) And &HFFS
                PLC_Logic_Data(j, 1) = (j + 1S) >> 8
                PLC_Logic_Data(j, 2) = 3
                For cc = 3 To 15
                    PLC_Logic_Data(j, cc) = 0
                Next
            End If
            ' PLC_Count is set only after the whole loop succeeds. If an exception is caught, it
            ' keeps its previous value while PLC_Logic_Data has already been partly rewritten, so a
            ' write to the controller asked for with this encoding is called off.
            PLC_Count = j + 1S
        Catch ex As Exception
            ComCmd.WritePLC = False
            ' Overflowing the table raises an index exception with j already at 690, the first
            ' index past 0 to 689, and that case gets its own message. Any other exception shows
            ' its full text.
            If j >= 690 Then
                MsgBox("More than 690")
            Else : MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Re-encodes, then lists every row in ListBox1 as a header line followed by sixteen lines of
    ''' value and column, so PLC_Count 2 gives 34 items. Label2 shows tempStr, which WriteValue
    ''' empties before encoding.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Call WriteValue()
        Label2.Text = tempStr
        ListBox1.Items.Clear()
        If PLC_Count > 0 Then
            For i = 0 To PLC_Count - 1
                ListBox1.Items.Add("----" & CStr(i + 1) & "-----")
                For m = 0 To 15
                    ListBox1.Items.Add(CStr(PLC_Logic_Data(i, m)) & "----" & CStr(m))
                Next
            Next
        End If
    End Sub

#Region "拖动起点与插入位置"
    ''' <summary>
    ''' 0: a drop goes before WillInsertOBJ, 1: after it. Set together with the marker.
    ''' </summary>
    Dim InsertLocation As Integer

    ''' <summary>
    ''' Remembers a drag-size rectangle around the point pressed; the MouseMove handlers start a drag
    ''' only once the cursor leaves it.
    ''' </summary>
    Private Sub PLC_FlagTest_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Example: if DragSize is 4 by 4 and the press is at (10, 10), the box covers x and y from
        ' 8 to 11, so a move to (12, 10) is the first to start a drag.
        Dim dragSize As Size = SystemInformation.DragSize
        dragBoxFromMouseDown = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
    End Sub
    ''' <summary>
    ''' Output, label, variable and block presses all reuse the contact palette's rectangle logic
    ''' and its one shared field.
    ''' </summary>
    Private Sub PLC_OUT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PLC_FlagTest_MouseDown(sender, e)
    End Sub
    Private Sub PLC_NewLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PLC_FlagTest_MouseDown(sender, e)
    End Sub
    Private Sub PLC_NewVariable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PLC_FlagTest_MouseDown(sender, e)
    End Sub
    Public Sub PLC_Block_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PLC_FlagTest_MouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the insertion marker on the upper (where = 0) or lower (1) edge of a control of FLPMain.
    ''' </summary>
    Private Sub SetPicLineLocation(ByVal target As Control, ByVal where As Integer)
        ' Example: with FLPMain.Top 25, a target at Top 100 and Height 40, and a marker 4 pixels
        ' high, where = 1 puts the marker at y 25 + 100 + 40 - 2 = 163, centred on the target's
        ' lower edge. Math.Max keeps it from going above y 0.
        InsertLocation = where
        PicLine.Location = New Point(FLPMain.Left + target.Left, Math.Max(0, FLPMain.Top + target.Top + where * target.Height - PicLine.Height \ 2))
        PicLine.Visible = True
        PicLine.BringToFront()
    End Sub

    Private Sub SetFLPMainVerticalScrollBottom(ByVal target As Control)
        ' ScrollControlIntoView scrolls only when the control lies outside the visible area; a
        ' Nothing target is skipped.
        If target IsNot Nothing Then FLPMain.ScrollControlIntoView(target)
    End Sub

    ''' <summary>
    ''' Marks the rung clicked by its background.
    ''' </summary>
    Private Sub SetGridBackground(ByVal sender As Object)
        For Each c As Control In FLPMain.Controls
            If TypeOf c Is Panel Then
                If c Is sender Then
                    ' Every other rung returns to FLPMain's color, so at most one rung shows as
                    ' marked. Labels and variables are left untouched.
                    c.BackColor = Color.LightSteelBlue
                Else
                    c.BackColor = FLPMain.BackColor
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' A new, empty rung: its panel takes drops like the editor and holds its PLC_Information in Tag.
    ''' </summary>
    Private Function NewRung() As Panel
        Dim PNL As New Panel
        ' AutoSize lets the panel grow with its ladder, and zero margin keeps rungs flush so the
        ' marker's edge positions line up with them.
        PNL.AutoSize = True
        PNL.AllowDrop = True
        PNL.Margin = New Padding(0)
        AddHandler PNL.MouseClick, AddressOf Panels_Click
        AddHandler PNL.DragOver, AddressOf FLPMain_DragOver
        AddHandler PNL.DragDrop, AddressOf FLPMain_DragDrop
        AddHandler PNL.DragLeave, AddressOf FLPMain_DragLeave
        Dim frminfo As New PLC_Information
        frminfo.ParentPNL = PNL
        PNL.Tag = frminfo
        Return PNL
    End Function

    ''' <summary>
    ''' Adds a label or variable block at the end of the editor, with the handlers the drag and drop
    ''' code gives it.
    ''' </summary>
    Private Sub AddBlock(ByVal block As Control, ByVal grip As PictureBox)
        ' The Tag lets PLC_Block_MouseMove find the block from its grip. The drop handlers make
        ' the block a drop target, so loaded blocks behave like those placed by a drag.
        grip.Tag = block
        AddHandler grip.MouseDown, AddressOf PLC_Block_MouseDown
        AddHandler grip.MouseMove, AddressOf PLC_Block_MouseMove
        AddHandler grip.MouseUp, AddressOf PLC_Block_MouseUp
        block.Margin = New Padding(0)
        block.AllowDrop = True
        AddHandler block.DragOver, AddressOf FLPMain_DragOver
        AddHandler block.DragDrop, AddressOf FLPMain_DragDrop
        AddHandler block.DragLeave, AddressOf FLPMain_DragLeave
        FLPMain.Controls.Add(block)
    End Sub

    ''' <summary>
    ''' Reads four bytes starting at col, low byte first. Example: 4, 3, 2, 1 give 16909060.
    ''' </summary>
    Private Shared Function Word32(ByVal data(,) As Byte, ByVal row As Integer, ByVal col As Integer) As UInteger
        Return CUInt(data(row, col)) Or (CUInt(data(row, col + 1)) << 8) Or (CUInt(data(row, col + 2)) << 16) Or (CUInt(data(row, col + 3)) << 24)
    End Function

    ''' <summary>
    ''' The inverse of WriteValue: rebuilds the editor from rows of data, up to rows rows (-1: PLC_Count)
    ''' or the end row. A rung's contact rows are postfix (see PLC_Condition_Node.LaddertoI): each
    ''' contact is pushed, each join takes the last two trees; its outputs follow, and the row of byte
    ''' 3 = 9 closes it.
    ''' </summary>
    Public Sub DrawLadder(ByVal data(,) As Byte, ByVal rows As Integer)
        ' A negative count means PLC_Count. TSBOpen passes an explicit count for the plain number
        ' layout.
        If rows < 0 Then rows = PLC_Count
        ' Controls are copied out, detached with Clear and disposed afterwards. InfoList and the
        ' two selections are also cleared, so nothing still points at a rung or node from before
        ' the redraw.
        Dim old As New List(Of Control)
        For Each c As Control In FLPMain.Controls
            old.Add(c)
        Next
        FLPMain.Controls.Clear()
        For Each c As Control In old
            c.Dispose()
        Next
        PLC_Information.InfoList.Clear()
        PLC_Condition_Node.CurrentNode = Nothing
        PLC_OUT_Node.CurrentOUT = Nothing

        ' stack holds the contact trees of the rung being read, and outs holds its outputs. Both
        ' start empty again after each closing row.
        Dim stack As New List(Of PLC_Condition_Node)
        Dim outs As New List(Of PLC_OUT_Node)
        Dim i As Integer = 0
        ' Layout is suspended while the rows are added and resumed once at the end.
        FLPMain.SuspendLayout()
        ' Stops at the given row count or at the end row, whichever comes first; rows after the
        ' end row are never read.
        While i < rows AndAlso data(i, 2) <> 3
            If data(i, 2) = 0 Then
                ' A label: byte 3 rows of six characters, high byte first.
                Dim lbl As New PLC_Label
                Dim s As String = ""
                ' k rows belong to this label: i moves to its last row here and past it at the end
                ' of the loop. Example: k = 2 reads 12 characters from rows i and i + 1, and
                ' TrimEnd drops the space padding.
                Dim k As Integer = data(i, 3)
                For r As Integer = i To i + k - 1
                    For cc As Integer = 0 To 5
                        s &= ChrW((CInt(data(r, 4 + cc * 2)) << 8) Or data(r, 5 + cc * 2))
                    Next
                Next
                i += k - 1
                lbl.LblText = s.TrimEnd()
                AddBlock(lbl, lbl.PicMove)
            ElseIf data(i, 2) = 2 Then
                Dim pv As New PLC_Variable
                Dim x As UInteger = Word32(data, i, 6), y As UInteger = Word32(data, i, 12)
                pv.VarIndex = data(i, 4)
                pv.VarXType = data(i, 5)
                pv.VarOperate = data(i, 10)
                pv.VarYType = data(i, 11)
                ' Only the field of the operand's type is encoded again, so each takes the operand.
                pv.VarXVarIndex = x And &HFFUI
                pv.VarXConstValue = x
                pv.VarXMeasureIndex = x And &HFFFFUI
                pv.VarXParameterAddress = x And &HFFFFUI
                pv.VarXCommRTIndex = x And &HFFFFUI
                ' Example: y = 300 gives VarYVarIndex 44, while the 16-bit fields and
                ' VarYConstValue all get 300.
                pv.VarYVarIndex = y And &HFFUI
                pv.VarYConstValue = y
                pv.VarYMeasureIndex = y And &HFFFFUI
                pv.VarYParameterAddress = y And &HFFFFUI
                pv.VarYCommRTIndex = y And &HFFFFUI
                pv.SetCaption()
                AddBlock(pv, pv.PicMove)
            ElseIf data(i, 3) = 0 Then
                ' A contact row, with byte 3 = 0: byte 4 is the condition type and byte 5 the
                ' polarity. Bytes 6 and 7 hold the index, low byte first, byte 8 the comparison,
                ' and bytes 9 to 12 a 32-bit value read with BitConverter.
                Dim n As New PLC_Condition_Node
                n.NodeConditionType = data(i, 4)
                n.NodePolarity = data(i, 5)
                n.NodeIndex = CInt(data(i, 6)) Or (CInt(data(i, 7)) << 8)
                n.NodeCompare = data(i, 8)
                n.NodeValue = BitConverter.ToInt32(New Byte() {data(i, 9), data(i, 10), data(i, 11), data(i, 12)}, 0)
                n.SetCaption()
                stack.Add(n)
            ElseIf data(i, 3) = 1 Or data(i, 3) = 2 Then
                Dim inner As New PLC_Condition_Node
                inner.NodeJoin = data(i, 3)
                inner.LeftNode = stack(stack.Count - 2)
                inner.RightNode = stack(stack.Count - 1)
                inner.LeftNode.ParentNode = inner
                inner.RightNode.ParentNode = inner
                stack.RemoveRange(stack.Count - 2, 2)
                stack.Add(inner)
            ElseIf data(i, 3) = 8 Then
                ' An output: byte 4 its group, byte 5 its number, byte 7 the operation in the group.
                Dim o As New PLC_OUT_Node
                Select Case data(i, 4)
                    Case 0
                        ' Byte 7 is added to the group's first type. This matches WriteValue's
                        ' operation codes only while the group's members keep consecutive values
                        ' in that order.
                        o.OUTType = Enum_OutType.SetFlag + data(i, 7)
                        o.FlagValue = data(i, 5)
                    Case 1
                        o.OUTType = Enum_OutType.IncrementCounter + data(i, 7)
                        o.CounterValue = data(i, 5)
                    Case 2
                        o.OUTType = Enum_OutType.TimerDelay
                        o.TimerValue = data(i, 5)
                    Case 3
                        o.OUTType = Enum_OutType.TriggerFunction
                        o.FunValue = data(i, 5)
                    Case 4
                        o.OUTType = Enum_OutType.ResetAlarm
                        o.AlarmValue = CInt(data(i, 5)) Or (CInt(data(i, 6)) << 8)
                    Case 5
                        o.OUTType = Enum_OutType.CycleTimer
                        o.TimerValue = data(i, 5)
                    Case 6
                        o.OUTType = Enum_OutType.Parameter
                        o.ParaAddress = CInt(data(i, 5)) Or (CInt(data(i, 6)) << 8)
                        o.ParaValue = CInt(data(i, 8)) Or (CInt(data(i, 9)) << 8)
                    Case 7
                        o.OUTType = Enum_OutType.CommRT
                        o.CounterValue = data(i, 5)
                End Select
                o.SetCaption()
                outs.Add(o)
            ElseIf data(i, 3) = 9 Then
                ' The closing row makes the rung: a panel is appended, the collected outputs are
                ' attached to it, and stack(0), the remaining tree, is laid out into it.
                Dim PNL As Panel = NewRung()
                Dim frminfo As PLC_Information = PNL.Tag
                FLPMain.Controls.Add(PNL)
                ' Appended at InfoList.Count, since rungs are read in order and InfoList was
                ' cleared above.
                frminfo.InsertToInfoList(PLC_Information.InfoList.Count)
                frminfo.PLC_OUT_NodeList.AddRange(outs)
                stack(0).MiddleTreeToLadder(stack(0), PNL)
                stack.Clear()
                outs = New List(Of PLC_OUT_Node)
            End If
            i += 1
        End While
        FLPMain.ResumeLayout()
    End Sub
#End Region
    ''' <summary>
    ''' Each settings dialog is shown modally on its default instance and then closed.
    ''' </summary>
    Private Sub TSBCounter_Click(sender As System.Object, e As System.EventArgs) Handles TSBCounter.Click
        Frm_PLC_Counter.ShowDialog()
        Frm_PLC_Counter.Close()
    End Sub

    Private Sub TSBTimer_Click(sender As System.Object, e As System.EventArgs) Handles TSBTimer.Click
        Frm_PLC_Timer.ShowDialog()
        Frm_PLC_Timer.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' WritePLC is raised before WriteValue, so a failed encoding, whose Catch clears it,
        ' leaves no write request standing. The listing is the same as Button1's.
        WorkNum = 15
        ComCmd.WritePLC = True
        Call WriteValue()
        Label2.Text = tempStr
        ListBox1.Items.Clear()
        If PLC_Count > 0 Then
            For i = 0 To PLC_Count - 1
                ListBox1.Items.Add("----" & CStr(i + 1) & "----")
                For m = 0 To 15
                    ListBox1.Items.Add(CStr(PLC_Logic_Data(i, m)) & "---" & CStr(m))
                Next
            Next
        End If

    End Sub

    Private Sub TSBFun_Click(sender As System.Object, e As System.EventArgs) Handles TSBFun.Click
        Frm_PLC_Function.ShowDialog()
        Frm_PLC_Function.Close()
    End Sub

    ''' <summary>
    ''' Only raises ReadPLC with WorkNum 16; the ladder is not redrawn here.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        WorkNum = 16
        ComCmd.ReadPLC = True

    End Sub

    ''' <summary>
    ''' Clears every used-mark array, then re-encodes so WriteValue marks again the flags, counters,
    ''' timers and cycle timers that the outputs use. The test form then opens with Show, leaving
    ''' this form usable.
    ''' </summary>
    Private Sub TSBDebug_Click(sender As System.Object, e As System.EventArgs) Handles TSBDebug.Click
        Dim i As Integer
        For i = 0 To PLC_Debug_Use_Flag.Length - 1
            PLC_Debug_Use_Flag(i) = False
        Next
        For i = 0 To PLC_Debug_Use_Counter.Length - 1
            PLC_Debug_Use_Counter(i) = False
        Next
        For i = 0 To PLC_Debug_Use_Timer.Length - 1
            PLC_Debug_Use_Timer(i) = False
        Next
        For i = 0 To PLC_Debug_Use_Variable.Length - 1
            PLC_Debug_Use_Variable(i) = False
        Next

        For i = 0 To PLC_Debug_Use_CycleTimer.Length - 1
            PLC_Debug_Use_CycleTimer(i) = False
        Next
        For i = 0 To PLC_Debug_Use_CommRT.Length - 1
            PLC_Debug_Use_CommRT(i) = False
        Next

        Call WriteValue()
        Frm_PLC_Test.Show()
    End Sub
    ''' <summary>
    ''' Loads timers, counters, functions and ladder rows from one of three file layouts, detected
    ''' in a first pass over the file. Any exception is shown, and the file number is closed in
    ''' Finally.
    ''' </summary>
    Private Sub TSBOpen_Click(sender As System.Object, e As System.EventArgs) Handles TSBOpen.Click
        Dim OpenDialog As New OpenFileDialog()
        Dim a As String = ""
        Dim m As UInt16 = 0
        Dim n As UInt16 = 0
        Dim b As String = ""
        Dim f As Integer
        Dim j As Integer
        Dim FrameVersionHGM As Integer

        Try

            ' The filter only helps pick a file; the layout is decided by the file's content.
            OpenDialog.Filter = "PLC(*.plc)|*.plc|config.hgm|*.hgm|config.lgm|*.lgm"
            If OpenDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                FrameVersionHGM = 0 '定义文档版本，0为旧HGM文档，1为xml格式HGM文档
                Dim sFilePath As String
                sFilePath = OpenDialog.FileName '得到文件路径名


                ' First pass: Input reads one comma- or line-delimited field at a time. A field
                ' containing <Controller> means XML (1), one containing File version means
                ' key=value text (2), and reaching the end means a plain list of numbers (0).
                f = FreeFile()
                FileOpen(f, sFilePath, OpenMode.Input)
                While Not EOF(f)
                    Input(f, a)
                    If Trim(a).Contains("<Controller>") Then
                        FrameVersionHGM = 1
                        Exit While
                    ElseIf Trim(a).Contains("File version") Then
                        FrameVersionHGM = 2
                        Exit While
                    End If
                End While
                FileClose(f)
                If FrameVersionHGM = 0 Then
                    f = FreeFile()
                    FileOpen(f, sFilePath, OpenMode.Input)
                    ' Every field is one byte, sixteen to a row, and the rows are drawn straight
                    ' from this table without touching PLC_Logic_Data or PLC_Count. Example: 35
                    ' numbers give 2 rows and the last 3 are ignored, while fewer than 16 give an
                    ' empty editor. A number above 255 fails the Byte conversion, and the Catch
                    ' shows that.
                    Dim PLCDataList1 As New List(Of Byte)
                    While Not EOF(f)
                        Input(f, a)
                        PLCDataList1.Add(Val(a))
                    End While
                    Dim PLCDataList11(PLCDataList1.Count \ 16 - 1, 15) As Byte
                    For m = 0 To PLCDataList11.GetLength(0) - 1
                        For n = 0 To 15
                            PLCDataList11(m, n) = PLCDataList1(m * 16 + n)
                        Next
                    Next
                    DrawLadder(PLCDataList11, PLCDataList11.GetLength(0))
                ElseIf FrameVersionHGM = 1 Then
                    Dim xmlCFG As New Xml.XmlDocument
                    xmlCFG.XmlResolver = Nothing
                    xmlCFG.Load(sFilePath)
                    LoadPLCConfig(xmlCFG)

                    ' ReadValueFlag is set before the Enabled toggle, so the next enabling of this
                    ' form redraws from PLC_Logic_Data, as Frm_PLC_EnabledChanged shows.
                    ReadValueFlag = True
                    fr.Enabled = False
                    fr.Enabled = True
                ElseIf FrameVersionHGM = 2 Then
                    ' Key=value layout: the part after the first = of each field is compared with
                    ' [PLC]. The fields after it hold the timer, counter and function tables, then
                    ' the row count, then count times 16 bytes, each as key=value.
                    f = FreeFile()
                    FileOpen(f, sFilePath, OpenMode.Input)
                    While Not EOF(f)
                        Input(f, a)
                        If a.IndexOf("=") <> -1 Then
                            a = a.Substring(a.IndexOf("=") + 1)
                            If a = "[PLC]" Then
                                For j = 0 To PLC_Timer_Data.Length - 1
                                    Input(f, a)
                                    ' A field without = still uses up one table slot and leaves
                                    ' that slot unchanged.
                                    If a.IndexOf("=") <> -1 Then
                                        a = a.Substring(a.IndexOf("=") + 1)
                                        PLC_Timer_Data(j) = Val(a)
                                    End If
                                Next
                                For j = 0 To PLC_Counter_Data.Length - 1
                                    Input(f, a)
                                    If a.IndexOf("=") <> -1 Then
                                        a = a.Substring(a.IndexOf("=") + 1)
                                        PLC_Counter_Data(j) = Val(a)
                                    End If
                                Next
                                For j = 0 To PLC_Function_Data.Length - 1
                                    Input(f, a)
                                    If a.IndexOf("=") <> -1 Then
                                        a = a.Substring(a.IndexOf("=") + 1)
                                        PLC_Function_Data(j) = Val(a)
                                    End If
                                Next
                                Input(f, a)
                                a = a.Substring(a.IndexOf("=") + 1)
                                PLC_Count = Val(a)
                                ' A count of 0 or less stops reading with PLC_Logic_Data
                                ' untouched, and the redraw that follows then shows no rows.
                                If PLC_Count <= 0 Then
                                    Exit While
                                End If
                                Dim tempBuffer(PLC_Count * 16 - 1) As Byte
                                For j = 0 To PLC_Count * 16 - 1
                                    Input(f, a)
                                    If a.IndexOf("=") <> -1 Then
                                        a = a.Substring(a.IndexOf("=") + 1)
                                        tempBuffer(j) = Val(a)
                                    End If

                                Next

                                For m = 0 To PLC_Count - 1
                                    For n = 0 To 15
                                        PLC_Logic_Data(m, n) = tempBuffer(m * 16 + n)
                                    Next
                                Next
                                Exit While
                            End If
                        End If

                    End While
                    FileClose(f)
                    ReadValueFlag = True
                    fr.Enabled = False
                    fr.Enabled = True

                End If
            End If

        Catch ex As Exception
            ' Any failure, from a bad number to an XML error, is only reported; tables filled
            ' before the failure keep their new values.
            MsgBox(ex.Message)
        Finally
            FileClose(f)
        End Try


    End Sub
    ''' <summary>
    ''' Fills the timer, counter, function, cycle timer, CommRT and custom display tables from the
    ''' children of the first element of each name, in document order from index 0. It then reads
    ''' PLC_Count from PLC/Amount and the logic rows from PLC/Data. Each child must carry a Value
    ''' attribute, and more children than a table holds raise an index exception that TSBOpen_Click
    ''' reports.
    ''' </summary>
    Private Sub LoadPLCConfig(xmlDoc As System.Xml.XmlDocument)
        ' This local tempStr hides the shared tempStr that WriteValue and the buttons use.
        Dim tempStr As String = ""
        Dim i As Integer = 0
        Dim xmlNode As System.Xml.XmlNode = xmlDoc.SelectSingleNode("//Timer")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_Timer_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If
        i = 0
        xmlNode = xmlDoc.SelectSingleNode("//Counter")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_Counter_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If
        i = 0
        xmlNode = xmlDoc.SelectSingleNode("//Fun")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_Function_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If

        i = 0
        xmlNode = xmlDoc.SelectSingleNode("//CycleTimer")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_CycleTimer_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If
        i = 0
        xmlNode = xmlDoc.SelectSingleNode("//CommRT")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_CommRT_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If

        i = 0
        xmlNode = xmlDoc.SelectSingleNode("//CustomDis")
        If xmlNode IsNot Nothing Then
            For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                PLC_CustomDis_Data(i) = Val(secNode.Attributes("Value").Value)
                i += 1
            Next
        End If

        xmlNode = xmlDoc.SelectSingleNode("//PLC/Amount")
        If xmlNode IsNot Nothing Then
            ' Val runs twice, through the string, so Amount may carry text after its number, since
            ' Val stops at the first character that cannot belong to one. Without an Amount
            ' element, PLC_Count keeps its previous value.
            tempStr = Val(xmlNode.Attributes("Value").Value)
            PLC_Count = Val(tempStr)
        End If

        xmlNode = xmlDoc.SelectSingleNode("//PLC/Data")
        If xmlNode IsNot Nothing Then
            If PLC_Count > 0 Then

                ' Holds PLC_Count * 16 bytes: extra Data children are skipped and missing ones
                ' leave zeros. Example: Amount 2 with 40 children uses the first 32.
                Dim buffertemp(PLC_Count * 16 - 1) As Byte
                i = 0
                For Each secNode As System.Xml.XmlNode In xmlNode.ChildNodes
                    tempStr = Val(secNode.Attributes("Value").Value)
                    If (i = buffertemp.Length) Or (i > buffertemp.Length) Then Exit For
                    buffertemp(i) = Val(tempStr)
                    i += 1
                Next
                Dim m As UShort
                For i = 0 To PLC_Count - 1
                    For m = 0 To 15
                        PLC_Logic_Data(i, m) = buffertemp(i * 16 + m)
                    Next
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Sets tooltips and two button texts for the CN and TW languages; any other value keeps the
    ''' designer's texts.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.CN Then
            PLC_FlagTest.ToolTipText = "标志"
            PLC_Counter.ToolTipText = "计数器"
            PLC_Timer.ToolTipText = "定时器"
            PLC_Instrument.ToolTipText = "测量量"
            PLC_Variable.ToolTipText = "变量"

            PLC_Time.ToolTipText = "时间"

            PLC_DayOfWeek.ToolTipText = "星期"
            PLC_DayOfMonth.ToolTipText = "日期"
            PLC_Week.ToolTipText = "第几周"
            PLC_Month.ToolTipText = "月份"
            PLC_Year.ToolTipText = "年"
            PLC_Button.ToolTipText = "按钮"

            SetFlag.ToolTipText = "置1"
            ResetFlag.ToolTipText = "置0"
            ToggleFlag.ToolTipText = "翻转"
            DriveFlag.ToolTipText = "驱动"

            IncrementCounter.ToolTipText = "加法计数器"
            DecrementCounter.ToolTipText = "减法计数器"
            ResetCounter.ToolTipText = "重置计数器"
            Delay.ToolTipText = "定时器"
            TriggerFunction.ToolTipText = "功能函数"
            ResetAlarm.ToolTipText = "报警消除"

            TSBOpen.ToolTipText = "打开"
            PLC_NewLabel.ToolTipText = "标签"
            PLC_NewVariable.ToolTipText = "变量"
            TSBTimer.ToolTipText = "设置定时器"
            TSBCounter.ToolTipText = "设置计数器"
            TSBFun.ToolTipText = "功能函数"
            TSBDebug.ToolTipText = "调试窗口"

            PLC_Parameter.ToolTipText = "配置量"
            PLC_CycleTimer.ToolTipText = "周期定时器"
            PLC_CommRT.ToolTipText = "通信量"

            Out_Parameter.ToolTipText = "配置量"
            Out_CycleTimer.ToolTipText = "周期定时器"
            Out_CommRT.ToolTipText = "通信量"
            TSB_CycleTimer.Text = "周期定时器"
            TSB_CommRT.Text = "通信量"
            TSB_CustomDis.ToolTipText = "自定义显示"
        ElseIf Language = _Language.TW Then
            PLC_FlagTest.ToolTipText = "標誌"
            PLC_Counter.ToolTipText = "計數器"
            PLC_Timer.ToolTipText = "定時器"
            PLC_Instrument.ToolTipText = "測量量"
            PLC_Variable.ToolTipText = "變數"

            PLC_Time.ToolTipText = "時間"

            PLC_DayOfWeek.ToolTipText = "星期"
            PLC_DayOfMonth.ToolTipText = "日期"
            PLC_Week.ToolTipText = "第幾周"
            PLC_Month.ToolTipText = "月份"
            PLC_Year.ToolTipText = "年"
            PLC_Button.ToolTipText = "按鈕"

            SetFlag.ToolTipText = "置1"
            ResetFlag.ToolTipText = "置0"
            ToggleFlag.ToolTipText = "翻轉"
            DriveFlag.ToolTipText = "驅動"

            IncrementCounter.ToolTipText = "加法計數器"
            DecrementCounter.ToolTipText = "減法計數器"
            ResetCounter.ToolTipText = "重置計數器"
            Delay.ToolTipText = "定時器"
            TriggerFunction.ToolTipText = "功能函數"
            ResetAlarm.ToolTipText = "報警消除"

            TSBOpen.ToolTipText = "打開"
            PLC_NewLabel.ToolTipText = "標籤"
            PLC_NewVariable.ToolTipText = "變數"
            TSBTimer.ToolTipText = "設置定時器"
            TSBCounter.ToolTipText = "設置計數器"
            TSBFun.ToolTipText = "功能函數"
            TSBDebug.ToolTipText = "調試窗口"

            PLC_Parameter.ToolTipText = "配置量"
            PLC_CycleTimer.ToolTipText = "周期定時器"
            PLC_CommRT.ToolTipText = "通信量"

            Out_Parameter.ToolTipText = "配置量"
            Out_CycleTimer.ToolTipText = "周期定時器"
            Out_CommRT.ToolTipText = "通信量"
            TSB_CycleTimer.Text = "周期定時器"
            TSB_CommRT.Text = "通信量"
            TSB_CustomDis.ToolTipText = "自定義顯示"
        End If

    End Sub
    ''' <summary>
    ''' Moves the focus to FLPMain whenever the pointer enters it.
    ''' </summary>
    Private Sub FLPMain_MouseEnter(sender As Object, e As System.EventArgs) Handles FLPMain.MouseEnter
        FLPMain.Focus()
    End Sub

    Private Sub TSB_CycleTimer_Click(sender As System.Object, e As System.EventArgs) Handles TSB_CycleTimer.Click
        Frm_PLC_CycleTimer.ShowDialog()
        Frm_PLC_CycleTimer.Close()
    End Sub

    Private Sub TSB_CommRT_Click(sender As System.Object, e As System.EventArgs) Handles TSB_CommRT.Click
        Frm_PLC_CommRT.ShowDialog()
        Frm_PLC_CommRT.Close()
    End Sub

    Private Sub TSB_CustomDis_Click(sender As System.Object, e As System.EventArgs) Handles TSB_CustomDis.Click
        Frm_PLC_CustomDis.ShowDialog()
        Frm_PLC_CustomDis.Close()
    End Sub
End Class
