Imports NorleNix.Common

''' <summary>
''' Editor of the 20 words of one PLC data array, Data of the dialog that inherits it, with its
''' title and row caption in 简体, 繁體 and English (one that edits them in other boxes overrides
''' Editors and Save). OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Words
    Friend nums As NumericUpDown()
    Protected Titles As String() = {"", "", ""}
    Protected RowNames As String() = {"", "", ""}

    ''' <summary>The array edited, read when the dialog loads and when OK writes.</summary>
    Protected Overridable ReadOnly Property Data As UShort()
        Get
            Return New UShort(19) {}
        End Get
    End Property

    ''' <summary>The editors of the rows, filled from the data: here a number for each word of Data.</summary>
    Protected Overridable Function Editors() As Control()
        nums = WordEditors(Data)
        Return nums
    End Function

    ''' <summary>Writes the editors back into the data.</summary>
    Protected Overridable Sub Save()
        SaveWords(nums, Data)
    End Sub

    Private Sub Frm_PLC_Words_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Linguister(Editors())
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Save()
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Linguister(ByVal rows As Control())
        Dim i As Integer
        If Language = _Language.chinesesimple Then
            i = 0
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Language = _Language.chinesetrad Then
            i = 1
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            i = 2
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
        Me.Text = Titles(i)
        AddRows(TableLayoutPanel1, RowNames(i), rows)
    End Sub
End Class
