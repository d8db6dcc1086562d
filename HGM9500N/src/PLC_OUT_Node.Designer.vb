<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLC_OUT_Node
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
        Me.PicOUT = New System.Windows.Forms.PictureBox()
        CType(Me.PicOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTop
        '
        Me.LblTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTop.Location = New System.Drawing.Point(0, 0)
        Me.LblTop.Name = "LblTop"
        Me.LblTop.Size = New System.Drawing.Size(118, 16)
        Me.LblTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicOUT
        '
        Me.PicOUT.Location = New System.Drawing.Point(43, 18)
        Me.PicOUT.Name = "PicOUT"
        Me.PicOUT.Size = New System.Drawing.Size(32, 32)
        Me.PicOUT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicOUT.TabStop = False
        '
        'PLC_OUT_Node
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PicOUT)
        Me.Controls.Add(Me.LblTop)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PLC_OUT_Node"
        Me.Size = New System.Drawing.Size(120, 56)
        CType(Me.PicOUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblTop As System.Windows.Forms.Label
    Friend WithEvents PicOUT As System.Windows.Forms.PictureBox

End Class
