' Edits a 240×128 black-and-white picture on a magnified grid: painting with the mouse, one-cell
' shifts, inversion, undo and redo, saving as a .bmp, and returning the result through selectPic.
' The Boolean grid PointArr holds the picture. The handlers change it, while DrawRec repaints one
' cell and DrawPic repaints all cells onto BMP, which PictureBox1 shows. After each change,
' AddRecord stores a snapshot in a newest-first history, and Button8 and Button9 move through it
' using CurrIndex. Load must run first, since it fills PointArr, creates BMP and stores the first
' snapshot.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class Frm_EditPic95

    ''' <summary>
    ''' Screen pixels per grid cell. PicWidth and PicHeight are computed from it once, at 960 by
    ''' 512.
    ''' </summary>
    Dim CellSize As Integer = 4
    ''' <summary>
    ''' True means a black cell, indexed (column, row). Many loops below hard-code 239 and 127, so
    ''' changing these bounds means changing them too.
    ''' </summary>
    Dim PointArr(239, 127) As Boolean
    ''' <summary>
    ''' Position in TempArrList being shown by undo and redo. -1 means the live picture is shown and
    ''' no history is being browsed.
    ''' </summary>
    Dim CurrIndex As Integer = -1

    Dim PicWidth As Integer = 240 * CellSize
    Dim PicHeight As Integer = 128 * CellSize

    ''' <summary>
    ''' Colour of the current stroke. DrawPic overwrites it with the colour of the last cell it
    ''' paints, so strokes depend on MouseDown setting it again.
    ''' </summary>
    Dim SBColor As Color
    Dim IfDraw As Boolean = False

    Dim BMP As Bitmap
    ''' <summary>
    ''' Undo history, newest first, capped at 50 grids. After each recorded change, entry 0 equals
    ''' the live picture.
    ''' </summary>
    Dim TempArrList As New List(Of Boolean(,))

    ''' <summary>
    ''' Set once a stroke has actually changed a cell, so that mouse-up records only strokes that
    ''' changed something.
    ''' </summary>
    Dim ifRecond As Boolean
    ''' <summary>
    ''' True from a press until the first changed cell of that stroke. It limits the pre-stroke
    ''' snapshot to one per stroke.
    ''' </summary>
    Dim firstDraw As Boolean

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' The left button paints black and the right button erases to the background. Other
        ' buttons keep the previous SBColor but still draw.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            SBColor = Color.Black
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            SBColor = PictureBox1.BackColor
        End If
        IfDraw = True
        firstDraw = True
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        IfDraw = False
        ' The finished stroke is recorded and any undo browsing ends, so redo is switched off and
        ' undo is switched on.
        If ifRecond Then
            AddRecord()
            CurrIndex = -1
            Button8.Enabled = True
            Button9.Enabled = False
            ifRecond = False
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If IfDraw = False Then Exit Sub
        DrawRec(e.X, e.Y)
    End Sub

    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        ' Covers a press and release without movement, which would otherwise paint nothing.
        DrawRec(e.X, e.Y)
    End Sub

    Private Sub DrawRec(ByVal X As Integer, ByVal y As Integer)
        ' Negatives are rejected before dividing, because VB's \ truncates toward zero. Without
        ' this check, -1 \ 4 would give 0 and paint cell 0.
        If X < 0 Or y < 0 Then Exit Sub
        Dim g As Graphics
        Dim i, j As Integer

        ' Maps screen pixels to a cell: for example, mouse (10, 15) becomes cell (2, 3).
        i = X \ CellSize
        j = y \ CellSize
        If i > 239 Or j > 127 Then Exit Sub
        g = Graphics.FromImage(BMP)
        Dim sb As New SolidBrush(SBColor)
        ' The fill is inset one pixel and is one pixel smaller than the cell, so the dotted grid
        ' lines stay visible. Cell (2, 3) fills x 9–11 and y 13–15.
        g.FillRectangle(sb, CellSize * i + 1, CellSize * j + 1, CellSize - 1, CellSize - 1)
        sb.Dispose()
        g.Dispose()

        ' A change counts only when the brush actually flips the cell; painting black over black
        ' is ignored.
        If SBColor = Color.Black And PointArr(i, j) = False Then
            ifRecond = True
            ' When drawing starts while an older snapshot is shown, that shown state is pushed
            ' first. With history [A,B,C], undo shows B, and a stroke gives [B,A,B,C], then
            ' [B′,B,A,B,C] on release, so A stays reachable.
            If CurrIndex <> -1 And firstDraw Then
                firstDraw = False
                ' This snapshot is taken before PointArr is updated below, so it holds the
                ' pre-stroke grid.
                AddRecord()
            End If
        End If

        If SBColor = PictureBox1.BackColor And PointArr(i, j) = True Then
            ifRecond = True
            If CurrIndex <> -1 And firstDraw Then
                firstDraw = False
                AddRecord()
            End If
        End If

        PictureBox1.Image = BMP
        If SBColor = Color.Black Then
            PointArr(i, j) = True
        Else
            PointArr(i, j) = False
        End If

    End Sub

    Private Sub DrawPic()

        ' The grid lines are redrawn first and every cell is then filled over them, so cleared
        ' cells lose any earlier black paint.
        DrawTable()

        Dim g As Graphics
        Dim i, j As Integer
        g = Graphics.FromImage(BMP)

        For i = 0 To 239
            For j = 0 To 127
                If PointArr(i, j) = True Then
                    SBColor = Color.Black
                Else
                    SBColor = PictureBox1.BackColor
                End If

                Dim sb As New SolidBrush(SBColor)
                g.FillRectangle(sb, CellSize * i + 1, CellSize * j + 1, CellSize - 1, CellSize - 1)
                sb.Dispose()
            Next

        Next
        g.Dispose()
        PictureBox1.Image = BMP
    End Sub

    Private Sub DrawTable()
        Dim g As Graphics
        Dim i As Integer
        g = Graphics.FromImage(BMP)

        Dim p As New Pen(Color.Black)
        p.DashStyle = DashStyle.Dot
        ' Lines are drawn at every multiple of CellSize starting at CellSize, so there is no line
        ' at x or y equal to 0.
        For i = CellSize To PicHeight Step CellSize
            g.DrawLine(p, 1, i, PicWidth, i)
        Next
        For i = CellSize To PicWidth Step CellSize
            g.DrawLine(p, i, 1, i, PicHeight)
        Next
        p.Dispose()
        g.Dispose()
        PictureBox1.Image = BMP
    End Sub

    Private Sub Frm_EditPic95_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()

        ' Only pixels exactly equal to opaque black become set; any other colour reads as clear.
        ' The source image must be at least 240×128.
        If selectPic IsNot Nothing Then
            For i As Integer = 0 To PointArr.GetLength(0) - 1
                For j As Integer = 0 To PointArr.GetLength(1) - 1
                    Dim m As Color = selectPic.GetPixel(i, j)
                    If m.ToArgb = Color.Black.ToArgb Then
                        PointArr(i, j) = True
                    Else
                        PointArr(i, j) = False
                    End If
                Next
            Next

        Else
            ' Gives a fresh all-false grid, which is a blank picture.
            ReDim PointArr(239, 127)

        End If

        BMP = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        DrawPic()

        ' The loaded picture becomes history entry 0, the base that undo can return to.
        AddRecord()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Builds a 240×128 bitmap with black for set cells and white for the rest, and hands it
        ' back through selectPic with an OK result.
        Dim m As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For i As Integer = 0 To PointArr.GetLength(0) - 1
            For j As Integer = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) = True Then
                    m.SetPixel(i, j, Color.Black)
                Else
                    m.SetPixel(i, j, Color.White)
                End If
            Next

        Next

        selectPic = m
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Enum Direction
        top
        button
        left
        right
    End Enum

    Private Sub MovePic(ByVal direc As Direction)
        ' A shift ends undo browsing and is recorded at the end like any other change.
        CurrIndex = -1
        Button8.Enabled = True
        Button9.Enabled = False

        Dim i, j As Integer
        If direc = Direction.top Then
            For i = 0 To 239
                ' Rows are copied upward in ascending order, so each source row is read before it
                ' is overwritten. The old row 0 is lost and row 127 is cleared.
                For j = 1 To 127
                    PointArr(i, j - 1) = PointArr(i, j)
                Next
            Next

            For i = 0 To 239
                PointArr(i, 127) = False
            Next
            DrawPic()
        ElseIf direc = Direction.button Then
            For i = 0 To 239
                For j = 1 To 127
                    ' This runs from the bottom up: j = 1 copies row 126 into 127, so no row is
                    ' overwritten before it is copied. Row 0 is then cleared.
                    PointArr(239 - i, 127 - j + 1) = PointArr(239 - i, 127 - j)
                Next
            Next

            For i = 0 To 239
                PointArr(i, 0) = False
            Next

            DrawPic()
        ElseIf direc = Direction.left Then
            For i = 1 To 239
                For j = 0 To 127
                    PointArr(i - 1, j) = PointArr(i, j)
                Next
            Next

            For i = 0 To 127
                PointArr(239, i) = False
            Next

            DrawPic()
        ElseIf direc = Direction.right Then
            For i = 1 To 239
                For j = 0 To 127
                    ' Columns are copied from the right end leftwards: i = 1 copies column 238
                    ' into 239. Column 0 is then cleared.
                    PointArr(239 - i + 1, 127 - j) = PointArr(239 - i, 127 - j)
                Next
            Next

            For i = 0 To 127
                PointArr(0, i) = False
            Next

            DrawPic()
        End If

        AddRecord()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MovePic(Direction.top)
    End Sub

    Private Sub CopyArr(ByRef Source(,) As Boolean, ByRef Target(,) As Boolean)
        ' Copies into the existing PointArr instead of replacing it, so later edits never change a
        ' snapshot held in the history.
        For i As Integer = 0 To UBound(Source)
            For j As Integer = 0 To UBound(Source, 2)
                Target(i, j) = Source(i, j)
            Next
        Next
    End Sub

    Private Sub AddRecord()
        ' Clone copies the Boolean values, so each entry is independent. Once 50 entries are
        ' reached, the oldest (last) one is dropped before inserting, so the count stays at 50.
        If TempArrList.Count < 50 Then
            TempArrList.Insert(0, PointArr.Clone)
        Else
            TempArrList.RemoveAt(TempArrList.Count - 1)
            TempArrList.Insert(0, PointArr.Clone)
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        MovePic(Direction.button)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MovePic(Direction.left)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MovePic(Direction.right)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' From the live picture, the first undo goes to index 1, because index 0 already equals
        ' what is shown.
        If CurrIndex = -1 Then CurrIndex = 0
        CurrIndex += 1
        Me.CopyArr(TempArrList(CurrIndex), PointArr)
        DrawPic()

        If CurrIndex > 0 Then Button9.Enabled = True
        ' Undo is switched off at the oldest snapshot.
        If CurrIndex = TempArrList.Count - 1 Then Button8.Enabled = False

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Redo moves back toward index 0, the newest snapshot, and is switched off once it gets
        ' there.
        CurrIndex -= 1
        Me.CopyArr(TempArrList(CurrIndex), PointArr)
        DrawPic()

        Button8.Enabled = True
        If CurrIndex = 0 Then Button9.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim m As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(0))
        For i As Integer = 0 To PointArr.GetLength(0) - 1
            For j As Integer = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) = True Then
                    m.SetPixel(i, j, Color.Black)
                Else
                    m.SetPixel(i, j, Color.White)
                End If
            Next

        Next

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Like a shift, an inversion ends any undo browsing and is recorded, so undo and redo reach it.
        CurrIndex = -1
        Button8.Enabled = True
        Button9.Enabled = False
        For i As Integer = 0 To PointArr.GetLength(0) - 1
            For j As Integer = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) = True Then
                    PointArr(i, j) = False
                Else
                    PointArr(i, j) = True
                End If
            Next
        Next
        DrawPic()
        AddRecord()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sf As New SaveFileDialog()
        sf.Filter = "bmp files (*.bmp)|"
        sf.RestoreDirectory = True
        ' The bitmap is built before the dialog and disposed whether or not the user saves.
        Dim m As New Bitmap(PointArr.GetLength(0), PointArr.GetLength(1))
        For i As Integer = 0 To PointArr.GetLength(0) - 1
            For j As Integer = 0 To PointArr.GetLength(1) - 1
                If PointArr(i, j) = True Then
                    m.SetPixel(i, j, Color.Black)
                Else
                    m.SetPixel(i, j, Color.White)
                End If
            Next
        Next

        If sf.ShowDialog() = DialogResult.OK Then
            ' ".bmp" is added to a chosen name that does not already end in it.
            Dim fileName As String = sf.FileName
            If Not fileName.ToLower.EndsWith(".bmp") Then fileName &= ".bmp"
            m.Save(fileName, ImageFormat.Bmp)
        End If
        m.Dispose()
        sf.Dispose()

    End Sub

    Public Sub Linguister()  '语言 代码

        ' Sets the window and button captions for Simplified Chinese, for Traditional Chinese, or
        ' otherwise in English.
        If Language = _Language.简体中文 Then
            Me.Text = "编辑图片"
            Button10.Text = "颜色翻转"

            Button3.Text = "保存液晶图片"

            Button2.Text = "确定"
            Button1.Text = "取消"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "編輯圖片"
            Button10.Text = "顔色翻轉"

            Button3.Text = "保存液晶圖片"

            Button2.Text = "確定"
            Button1.Text = "取消"
        Else
            Me.Text = "Edit Picture"
            Button10.Text = "Color Invert"

            Button3.Text = "Save Picture"

            Button2.Text = "Ok"
            Button1.Text = "Cancel"
        End If

    End Sub
End Class
