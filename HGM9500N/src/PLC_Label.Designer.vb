<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLC_Label
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicMove = New System.Windows.Forms.PictureBox()
        Me.TxtLabel = New System.Windows.Forms.TextBox()
        CType(Me.PicMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicMove
        '
        Me.PicMove.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.PicMove.Image = Global.HGM9500N.My.Resources.Resources.NoteHS
        Me.PicMove.Location = New System.Drawing.Point(2, 2)
        Me.PicMove.Name = "PicMove"
        Me.PicMove.Size = New System.Drawing.Size(24, 24)
        Me.PicMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMove.TabStop = False
        '
        'TxtLabel
        '
        Me.TxtLabel.BackColor = System.Drawing.Color.LightYellow
        Me.TxtLabel.Location = New System.Drawing.Point(30, 3)
        Me.TxtLabel.Name = "TxtLabel"
        Me.TxtLabel.Size = New System.Drawing.Size(400, 22)
        '
        'PLC_Label
        '
        Me.Controls.Add(Me.TxtLabel)
        Me.Controls.Add(Me.PicMove)
        Me.Name = "PLC_Label"
        Me.Size = New System.Drawing.Size(434, 28)
        CType(Me.PicMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicMove As System.Windows.Forms.PictureBox
    Friend WithEvents TxtLabel As System.Windows.Forms.TextBox

End Class
