Namespace UserControl

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class EditConfig_
        Inherits System.Windows.Forms.UserControl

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

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.TrackBar1 = New System.Windows.Forms.TrackBar()
            Me.Label3 = New System.Windows.Forms.Label()
            CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Label1
            '
            Me.Label1.Location = New System.Drawing.Point(0, 6)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(80, 18)
            Me.Label1.TabIndex = 0
            '
            'NumericUpDown1
            '
            Me.NumericUpDown1.Location = New System.Drawing.Point(80, 3)
            Me.NumericUpDown1.Name = "NumericUpDown1"
            Me.NumericUpDown1.Size = New System.Drawing.Size(60, 20)
            Me.NumericUpDown1.TabIndex = 1
            '
            'Label2
            '
            Me.Label2.Location = New System.Drawing.Point(142, 6)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(32, 18)
            Me.Label2.TabIndex = 2
            '
            'TrackBar1
            '
            Me.TrackBar1.AutoSize = False
            Me.TrackBar1.LargeChange = 1
            Me.TrackBar1.Location = New System.Drawing.Point(186, 2)
            Me.TrackBar1.Name = "TrackBar1"
            Me.TrackBar1.Size = New System.Drawing.Size(84, 24)
            Me.TrackBar1.TabIndex = 3
            Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
            '
            'Label3
            '
            Me.Label3.ForeColor = System.Drawing.Color.Sienna
            Me.Label3.Location = New System.Drawing.Point(272, 6)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(92, 18)
            Me.Label3.TabIndex = 4
            '
            'EditConfig_
            '
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.NumericUpDown1)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.TrackBar1)
            Me.Controls.Add(Me.Label3)
            Me.ForeColor = System.Drawing.Color.Black
            Me.Name = "EditConfig_"
            Me.Size = New System.Drawing.Size(374, 28)
            CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
        Friend WithEvents Label3 As System.Windows.Forms.Label

    End Class

End Namespace
