''' <summary>
''' A text label between the rungs; it is dragged by its PicMove grip, whose Tag is the label.
''' </summary>
Public Class PLC_Label
    Public Property LblText As String
        Get
            Return TxtLabel.Text
        End Get
        Set(value As String)
            TxtLabel.Text = value
        End Set
    End Property
End Class
