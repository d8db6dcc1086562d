<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main_9500N
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container()
        Me.Tmr_Com = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_Connect = New System.Windows.Forms.Button()
        Me.Btn_Disconnect = New System.Windows.Forms.Button()
        Me.Lbl_State = New System.Windows.Forms.Label()
        Me.Btn_Calibrate = New System.Windows.Forms.Button()
        Me.Btn_PLC = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Tmr_Com
        '
        Me.Tmr_Com.Interval = 300
        '
        'Btn_Connect
        '
        Me.Btn_Connect.Location = New System.Drawing.Point(12, 12)
        Me.Btn_Connect.Name = "Btn_Connect"
        Me.Btn_Connect.Size = New System.Drawing.Size(110, 30)
        '
        'Btn_Disconnect
        '
        Me.Btn_Disconnect.Enabled = False
        Me.Btn_Disconnect.Location = New System.Drawing.Point(132, 12)
        Me.Btn_Disconnect.Name = "Btn_Disconnect"
        Me.Btn_Disconnect.Size = New System.Drawing.Size(110, 30)
        '
        'Lbl_State
        '
        Me.Lbl_State.Location = New System.Drawing.Point(256, 21)
        Me.Lbl_State.Size = New System.Drawing.Size(116, 110)
        Me.Lbl_State.Name = "Lbl_State"
        '
        'Btn_Calibrate
        '
        Me.Btn_Calibrate.Location = New System.Drawing.Point(12, 56)
        Me.Btn_Calibrate.Name = "Btn_Calibrate"
        Me.Btn_Calibrate.Size = New System.Drawing.Size(230, 30)
        '
        'Btn_PLC
        '
        Me.Btn_PLC.Location = New System.Drawing.Point(12, 96)
        Me.Btn_PLC.Name = "Btn_PLC"
        Me.Btn_PLC.Size = New System.Drawing.Size(230, 30)
        '
        'Frm_Main_9500N
        '
        Me.ClientSize = New System.Drawing.Size(380, 140)
        Me.Controls.Add(Me.Btn_Connect)
        Me.Controls.Add(Me.Btn_Disconnect)
        Me.Controls.Add(Me.Lbl_State)
        Me.Controls.Add(Me.Btn_Calibrate)
        Me.Controls.Add(Me.Btn_PLC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_Main_9500N"
        Me.Text = "HGM9500N"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tmr_Com As System.Windows.Forms.Timer
    Friend WithEvents Btn_Connect As System.Windows.Forms.Button
    Friend WithEvents Btn_Disconnect As System.Windows.Forms.Button
    Friend WithEvents Lbl_State As System.Windows.Forms.Label
    Friend WithEvents Btn_Calibrate As System.Windows.Forms.Button
    Friend WithEvents Btn_PLC As System.Windows.Forms.Button
End Class
