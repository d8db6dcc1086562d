<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLC_Variable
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
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PicMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicMove
        '
        Me.PicMove.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.PicMove.Image = Global.HGM9500N.My.Resources.Resources.xy
        Me.PicMove.Location = New System.Drawing.Point(2, 2)
        Me.PicMove.Name = "PicMove"
        Me.PicMove.Size = New System.Drawing.Size(24, 24)
        Me.PicMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMove.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Honeydew
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(30, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 22)
        Me.Label2.Text = "X1 = X1 + X1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PLC_Variable
        '
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PicMove)
        Me.Name = "PLC_Variable"
        Me.Size = New System.Drawing.Size(434, 28)
        CType(Me.PicMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicMove As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
