<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PLC_Condition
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
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Lbl_Type = New System.Windows.Forms.Label()
        Me.Lbl_Polarity = New System.Windows.Forms.Label()
        Me.Cbo_Polarity = New System.Windows.Forms.ComboBox()
        Me.Lbl_Index = New System.Windows.Forms.Label()
        Me.Cbo_Index = New System.Windows.Forms.ComboBox()
        Me.Lbl_Compare = New System.Windows.Forms.Label()
        Me.Cbo_Compare = New System.Windows.Forms.ComboBox()
        Me.Nud_Value = New System.Windows.Forms.NumericUpDown()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud_Value, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic1
        '
        Me.Pic1.Location = New System.Drawing.Point(12, 12)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(32, 32)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabStop = False
        '
        'Lbl_Type
        '
        Me.Lbl_Type.AutoSize = True
        Me.Lbl_Type.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.Lbl_Type.Location = New System.Drawing.Point(56, 20)
        Me.Lbl_Type.Name = "Lbl_Type"
        '
        'Lbl_Polarity
        '
        Me.Lbl_Polarity.AutoSize = True
        Me.Lbl_Polarity.Location = New System.Drawing.Point(12, 62)
        Me.Lbl_Polarity.Name = "Lbl_Polarity"
        '
        'Cbo_Polarity
        '
        Me.Cbo_Polarity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Polarity.Location = New System.Drawing.Point(110, 58)
        Me.Cbo_Polarity.Name = "Cbo_Polarity"
        Me.Cbo_Polarity.Size = New System.Drawing.Size(190, 21)
        '
        'Lbl_Index
        '
        Me.Lbl_Index.AutoSize = True
        Me.Lbl_Index.Location = New System.Drawing.Point(12, 96)
        Me.Lbl_Index.Name = "Lbl_Index"
        '
        'Cbo_Index
        '
        Me.Cbo_Index.Location = New System.Drawing.Point(110, 92)
        Me.Cbo_Index.MaxDropDownItems = 12
        Me.Cbo_Index.Name = "Cbo_Index"
        Me.Cbo_Index.Size = New System.Drawing.Size(190, 21)
        '
        'Lbl_Compare
        '
        Me.Lbl_Compare.AutoSize = True
        Me.Lbl_Compare.Location = New System.Drawing.Point(12, 130)
        Me.Lbl_Compare.Name = "Lbl_Compare"
        '
        'Cbo_Compare
        '
        Me.Cbo_Compare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Compare.Location = New System.Drawing.Point(110, 126)
        Me.Cbo_Compare.Name = "Cbo_Compare"
        Me.Cbo_Compare.Size = New System.Drawing.Size(60, 21)
        '
        'Nud_Value
        '
        Me.Nud_Value.Location = New System.Drawing.Point(180, 126)
        Me.Nud_Value.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.Nud_Value.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.Nud_Value.Name = "Nud_Value"
        Me.Nud_Value.Size = New System.Drawing.Size(120, 20)
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(110, 168)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(90, 26)
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.Location = New System.Drawing.Point(210, 168)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(90, 26)
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Frm_PLC_Condition
        '
        Me.AcceptButton = Me.Btn_OK
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(316, 208)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Nud_Value)
        Me.Controls.Add(Me.Cbo_Compare)
        Me.Controls.Add(Me.Lbl_Compare)
        Me.Controls.Add(Me.Cbo_Index)
        Me.Controls.Add(Me.Lbl_Index)
        Me.Controls.Add(Me.Cbo_Polarity)
        Me.Controls.Add(Me.Lbl_Polarity)
        Me.Controls.Add(Me.Lbl_Type)
        Me.Controls.Add(Me.Pic1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PLC_Condition"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud_Value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Type As System.Windows.Forms.Label
    Friend WithEvents Lbl_Polarity As System.Windows.Forms.Label
    Friend WithEvents Cbo_Polarity As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Index As System.Windows.Forms.Label
    Friend WithEvents Cbo_Index As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Compare As System.Windows.Forms.Label
    Friend WithEvents Cbo_Compare As System.Windows.Forms.ComboBox
    Friend WithEvents Nud_Value As System.Windows.Forms.NumericUpDown
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
End Class
