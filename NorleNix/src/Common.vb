''' <summary>
''' What NorleNix and both programs share: the user interface language and the picture that
''' Frm_EditPic95 edits.
''' </summary>
Public Module Common

    Public Enum _Language
        简体中文 = 0
        English = 1
        繁体中文 = 2
        繁體中文 = 2
        CN = 0
        TW = 2
        CHINA = 0
        chinesesimple = 0
        chinesetrad = 2
    End Enum

    Public Language As _Language

    ''' <summary>
    ''' Frm_EditPic95 loads this picture at start and replaces it with its 240 x 128 result on OK.
    ''' </summary>
    Public selectPic As Bitmap

    ''' <summary>
    ''' Reads a settings file of "name=value" lines: the value of each name in names goes into values
    ''' at its index; the others keep theirs.
    ''' </summary>
    Public Sub ReadSettingsFile(ByVal file As String, ByVal names As String(), ByVal values As String())
        If Not IO.File.Exists(file) Then Exit Sub
        For Each line As String In IO.File.ReadAllLines(file)
            Dim p As Integer = line.IndexOf("="c)
            If p > 0 Then
                Dim i As Integer = Array.IndexOf(names, line.Substring(0, p).Trim)
                If i >= 0 Then values(i) = line.Substring(p + 1).Trim
            End If
        Next
    End Sub

End Module
