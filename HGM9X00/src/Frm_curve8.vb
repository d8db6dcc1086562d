''' <summary>
''' The curve of an AIN8 sensor (opened by Frm_EXPSensorAIN8's curve button): the curve chosen in
''' Curve_CommBox, under Curve_Caption, with values in Curve_Type's unit. The user curve (index 1)
''' is edited here and kept in the sensor's block (Define.Curve_UserPoints) on OK; the others are
''' shown only.
''' </summary>
Public Class Frm_curve8

    ''' <summary>IndataConfig index of the user curve's first word for the sensor being edited.</summary>
    Private Function UserCurve() As Integer
        Return 2600 + 35 * FlexSensor8 + Curve_UserPoints
    End Function

    Private Sub Frm_curve8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Curve_Caption
        Linguister()
        Dim unit As String
        Select Case Curve_Type
            Case 1
                unit = "kPa"
            Case 3
                unit = "m³/h"
            Case Else
                unit = "°C"
        End Select
        Label1.Text = Curve_CommBox.Text
        Column1.HeaderText = "Ω"
        Column2.HeaderText = unit
        DataGridView1.Rows.Clear()
        ' The built-in curves by name: x, value, x, value, ...; 4-20mA gives percent of the range.
        Dim BuiltIn As New Dictionary(Of String, Integer())
        BuiltIn("PT100") = New Integer() {100, 0, 119, 50, 139, 100, 157, 150, 176, 200}
        BuiltIn("4-20mA") = New Integer() {4, 0, 20, 100}
        If Curve_CommBox.SelectedIndex = 1 Then
            For k As Integer = 0 To 7
                Dim v As Long = IndataConfig(UserCurve() + 2 * k + 1) And &HFFFF
                If v > 32767 Then v -= 65536
                DataGridView1.Rows.Add(IndataConfig(UserCurve() + 2 * k) And &HFFFF, v)
            Next
        ElseIf BuiltIn.ContainsKey(Curve_CommBox.Text) Then
            Dim p As Integer() = BuiltIn(Curve_CommBox.Text)
            If Curve_CommBox.Text = "4-20mA" Then
                Column1.HeaderText = "mA"
                Column2.HeaderText = "%"
            End If
            For k As Integer = 0 To p.Length - 1 Step 2
                DataGridView1.Rows.Add(p(k), p(k + 1))
            Next
        End If
        DataGridView1.ReadOnly = Curve_CommBox.SelectedIndex <> 1
    End Sub

    Private Sub Linguister()
        If InitValue(1) = "0" Then
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf InitValue(1) = "2" Then
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub

    ''' <summary>The points in the grid.</summary>
    Private Function Points() As List(Of PointF)
        Dim l As New List(Of PointF)
        For Each r As DataGridViewRow In DataGridView1.Rows
            l.Add(New PointF(CSng(Val(r.Cells(0).Value)), CSng(Val(r.Cells(1).Value))))
        Next
        Return l
    End Function

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>Draws the points joined in order, scaled to the box.</summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBox1.Paint
        Dim p As List(Of PointF) = Points()
        If p.Count < 2 Then Exit Sub
        Dim x0 As Single = p(0).X, x1 As Single = p(0).X
        Dim y0 As Single = p(0).Y, y1 As Single = p(0).Y
        For Each q As PointF In p
            If q.X < x0 Then x0 = q.X
            If q.X > x1 Then x1 = q.X
            If q.Y < y0 Then y0 = q.Y
            If q.Y > y1 Then y1 = q.Y
        Next
        Dim w As Single = PictureBox1.ClientSize.Width - 20, h As Single = PictureBox1.ClientSize.Height - 20
        Dim s(p.Count - 1) As PointF
        For i As Integer = 0 To p.Count - 1
            s(i) = New PointF(10 + w * (p(i).X - x0) / Math.Max(1, x1 - x0), 10 + h - h * (p(i).Y - y0) / Math.Max(1, y1 - y0))
        Next
        e.Graphics.DrawLines(Pens.Blue, s)
    End Sub

    ''' <summary>OK keeps the user curve's points in IndataConfig.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Curve_CommBox.SelectedIndex = 1 Then
            Dim p As List(Of PointF) = Points()
            For k As Integer = 0 To p.Count - 1
                IndataConfig(UserCurve() + 2 * k) = CLng(p(k).X)
                IndataConfig(UserCurve() + 2 * k + 1) = CLng(p(k).Y)
            Next
        End If
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
