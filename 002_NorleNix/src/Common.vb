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

End Module
