''' <summary>
''' Drives Frm_EditPic95 through Common.selectPic: Open puts a picture in it, or Nothing for a blank
''' white 240 x 128 one. Button2 writes the edit back, while Button1 leaves the same object. Stroke
''' calls Control's protected mouse handlers on PictureBox1 by reflection; pixel (5, 6) is hit at
''' (22, 26), four screen pixels per cell plus two. Button5, 7, 6 and 4 shift right, down, left and
''' up, dropping pixels past the edge; Button10 inverts, Button8 undoes, Button9 redoes and Button3
''' saves .bmp. Undo is bounded: after 60 shifts down, undoing until Button8 disables leaves the
''' pixel at row 11.
''' </summary>
Public Class Frm_EditPic95Tests

    ''' <summary>
    ''' A 240 x 128 picture with one black pixel at (x, y).
    ''' </summary>
    Private Shared Function OnePixel(ByVal x As Integer, ByVal y As Integer) As Bitmap
        Dim b As New Bitmap(240, 128)
        b.SetPixel(x, y, Color.Black)
        Return b
    End Function

    Private Shared Function Open(ByVal pic As Bitmap) As Frm_EditPic95
        Common.selectPic = pic
        Dim f As New Frm_EditPic95
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function IsBlack(ByVal x As Integer, ByVal y As Integer) As Boolean
        Return Common.selectPic.GetPixel(x, y).ToArgb = Color.Black.ToArgb
    End Function

    ''' <summary>
    ''' Presses, moves and releases a mouse button on the picture box, as a user's stroke does.
    ''' </summary>
    Private Shared Sub Stroke(ByVal f As Frm_EditPic95, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        For Each name In {"OnMouseDown", "OnMouseMove", "OnMouseUp"}
            GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.PictureBox1, {New MouseEventArgs(button, 1, x, y, 0)})
        Next
    End Sub

    <Fact>
    Public Sub InvertThenOk_GivesAllBlack()
        Dim f = Open(Nothing)
        f.Button10.PerformClick()
        f.Button2.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(New Size(240, 128), Common.selectPic.Size)
        For i = 0 To 239
            For j = 0 To 127
                Assert.True(IsBlack(i, j))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Invert_IsUndone_AndRedone()
        Dim f = Open(Nothing)
        f.Button10.PerformClick()
        f.Button8.PerformClick()
        f.Button2.PerformClick()
        Assert.False(IsBlack(0, 0))
        f = Open(Nothing)
        f.Button10.PerformClick()
        f.Button8.PerformClick()
        f.Button9.PerformClick()
        f.Button2.PerformClick()
        Assert.True(IsBlack(0, 0))
    End Sub

    <Fact>
    Public Sub Cancel_LeavesSelectPic()
        Dim pic = OnePixel(3, 4)
        Dim f = Open(pic)
        f.Button10.PerformClick()
        f.Button1.PerformClick()
        Assert.Same(pic, Common.selectPic)
    End Sub

    <Fact>
    Public Sub LeftButtonDraws_RightButtonErases()
        Dim f = Open(OnePixel(10, 20))
        Stroke(f, MouseButtons.Left, 5 * 4 + 2, 6 * 4 + 2)
        Stroke(f, MouseButtons.Right, 10 * 4 + 2, 20 * 4 + 2)
        Assert.True(f.Button8.Enabled)
        f.Button2.PerformClick()
        Assert.True(IsBlack(5, 6))
        Assert.False(IsBlack(10, 20))
    End Sub

    <Fact>
    Public Sub ShiftsMoveASetPixel()
        Dim f = Open(OnePixel(10, 20))
        f.Button5.PerformClick() ' →
        f.Button7.PerformClick() ' ↓
        f.Button7.PerformClick()
        f.Button6.PerformClick() ' ←
        f.Button6.PerformClick()
        f.Button6.PerformClick()
        f.Button4.PerformClick() ' ↑
        f.Button2.PerformClick()
        Assert.True(IsBlack(8, 21))
        Assert.False(IsBlack(10, 20))

        ' A pixel shifted past the edge is gone.
        f = Open(OnePixel(239, 0))
        f.Button5.PerformClick()
        f.Button6.PerformClick()
        f.Button2.PerformClick()
        Assert.False(IsBlack(238, 0))
    End Sub

    <Fact>
    Public Sub UndoBringsTheEarlierPictureBack_RedoTheLater()
        Dim f = Open(OnePixel(10, 20))
        f.Button5.PerformClick()
        f.Button5.PerformClick()
        f.Button8.PerformClick()
        f.Button8.PerformClick()
        Assert.False(f.Button8.Enabled)
        f.Button9.PerformClick()
        f.Button2.PerformClick()
        Assert.True(IsBlack(11, 20))
        Assert.False(IsBlack(10, 20))
    End Sub

    <Fact>
    Public Sub UndoKeepsFiftySteps()
        Dim f = Open(OnePixel(0, 0))
        For i = 1 To 60
            f.Button7.PerformClick()
        Next
        While f.Button8.Enabled
            f.Button8.PerformClick()
        End While
        f.Button2.PerformClick()
        Assert.True(IsBlack(0, 11))
    End Sub

    <Fact>
    Public Sub Save_WritesABmp()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "editpic" & Guid.NewGuid().ToString("N"))
        Dim f = Open(OnePixel(1, 2))
        ' The save dialog is modal: a timer types the name into it and presses its Save button.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d Is f Then Continue For
                                   t.Stop()
                                   For Each c In d.Controls.OfType(Of ComboBox)
                                       If c.DropDownStyle = ComboBoxStyle.DropDown Then c.Text = path
                                   Next
                                   d.AcceptButton.PerformClick()
                                   Exit For
                               Next
                           End Sub
        t.Start()
        f.Button3.PerformClick()
        Assert.True(IO.File.Exists(path & ".bmp"))
        Using b As New Bitmap(path & ".bmp")
            Assert.Equal(Color.Black.ToArgb, b.GetPixel(1, 2).ToArgb)
            Assert.Equal(Color.White.ToArgb, b.GetPixel(2, 2).ToArgb)
        End Using
        IO.File.Delete(path & ".bmp")
        f.Close()
    End Sub

End Class
