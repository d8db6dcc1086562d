''' <summary>
''' One configuration block: its data, start register, word count and name. Each new block adds
''' itself to BigConfigList.
''' </summary>
Public Class BigConfig

    Public Data As UShort()
    Public StartAddress As UInteger
    Public Count As Integer
    Public Name As String

    Public Sub New(ByVal data As UShort(), ByVal startAddress As UInteger, ByVal count As Integer, ByVal name As String)
        Me.Data = data
        Me.StartAddress = startAddress
        Me.Count = count
        Me.Name = name
        BigConfigList.Add(Me)
    End Sub

End Class
