''' <summary>
''' One custom display of Frm_PLC_CustomDis: on/off (CheckBox1), data type (ComboBox1, filled by
''' the form), the number of the item shown (ComboBox3), its decimal places (ComboBox2), the unit
''' (TextBox1, 7 bytes) and the text (TextBox2, 31 bytes).
''' </summary>
Public Class UC_PLC_CustomDis
    ''' <summary>
    ''' How many items each data type has (variables, counters, timers, communication values).
    ''' </summary>
    Public Shared ReadOnly Counts As Integer() = {40, 20, 20, 20}

    Public Sub New()
        InitializeComponent()
        ComboBox2.Items.AddRange(New String() {"0", "0.0", "0.00", "0.000"})
        FillNumbers(Counts(0))
    End Sub

    Public Property FunName As String
        Get
            Return CheckBox1.Text
        End Get
        Set(value As String)
            CheckBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Numbers 1 to count in ComboBox3, keeping the selection where it still fits.
    ''' </summary>
    Private Sub FillNumbers(ByVal count As Integer)
        Dim sel As Integer = ComboBox3.SelectedIndex
        ComboBox3.Items.Clear()
        For i As Integer = 1 To count
            ComboBox3.Items.Add(CStr(i))
        Next
        If sel >= 0 And sel < count Then
            ComboBox3.SelectedIndex = sel
        Else
            ComboBox3.SelectedIndex = 0
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex >= 0 Then FillNumbers(Counts(ComboBox1.SelectedIndex))
    End Sub

    ''' <summary>
    ''' The grey placeholder text gives way to what is typed.
    ''' </summary>
    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter, TextBox2.Enter
        Dim t As TextBox = sender
        If t.ForeColor = System.Drawing.Color.FromArgb(124, 124, 124) Then
            t.Text = ""
            t.ForeColor = System.Drawing.Color.Black
        End If
    End Sub
End Class
