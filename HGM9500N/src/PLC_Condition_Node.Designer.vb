<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLC_Condition_Node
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
        Me.LblTop = New System.Windows.Forms.Label()
        Me.PicNode = New System.Windows.Forms.PictureBox()
        Me.LblPolarity = New System.Windows.Forms.Label()
        Me.Cover = New System.Windows.Forms.Label()
        CType(Me.PicNode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTop
        '
        Me.LblTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTop.Location = New System.Drawing.Point(0, 0)
        Me.LblTop.Name = "LblTop"
        Me.LblTop.Size = New System.Drawing.Size(78, 16)
        Me.LblTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicNode
        '
        Me.PicNode.Location = New System.Drawing.Point(23, 18)
        Me.PicNode.Name = "PicNode"
        Me.PicNode.Size = New System.Drawing.Size(32, 32)
        Me.PicNode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNode.TabStop = False
        '
        'LblPolarity
        '
        Me.LblPolarity.Location = New System.Drawing.Point(0, 26)
        Me.LblPolarity.Name = "LblPolarity"
        Me.LblPolarity.Size = New System.Drawing.Size(22, 16)
        Me.LblPolarity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cover
        '
        Me.Cover.BackColor = System.Drawing.Color.Orange
        Me.Cover.Name = "Cover"
        Me.Cover.Visible = False
        '
        'PLC_Condition_Node
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Cover)
        Me.Controls.Add(Me.LblPolarity)
        Me.Controls.Add(Me.PicNode)
        Me.Controls.Add(Me.LblTop)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PLC_Condition_Node"
        Me.Size = New System.Drawing.Size(80, 56)
        CType(Me.PicNode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblTop As System.Windows.Forms.Label
    Friend WithEvents PicNode As System.Windows.Forms.PictureBox
    Friend WithEvents LblPolarity As System.Windows.Forms.Label
    Friend WithEvents Cover As System.Windows.Forms.Label

End Class
