<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Showtimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Showtimer))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sp2 = New System.Windows.Forms.Label()
        Me.sp1 = New System.Windows.Forms.Label()
        Me.seclbl = New System.Windows.Forms.Label()
        Me.minlbl = New System.Windows.Forms.Label()
        Me.hourlbl = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.sp2)
        Me.Panel1.Controls.Add(Me.sp1)
        Me.Panel1.Controls.Add(Me.seclbl)
        Me.Panel1.Controls.Add(Me.minlbl)
        Me.Panel1.Controls.Add(Me.hourlbl)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 85)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.men1
        Me.PictureBox1.Location = New System.Drawing.Point(226, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 38)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        '
        'sp2
        '
        Me.sp2.AutoSize = True
        Me.sp2.Location = New System.Drawing.Point(109, 210)
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(10, 13)
        Me.sp2.TabIndex = 4
        Me.sp2.Text = ":"
        '
        'sp1
        '
        Me.sp1.AutoSize = True
        Me.sp1.ForeColor = System.Drawing.Color.Sienna
        Me.sp1.Location = New System.Drawing.Point(68, 54)
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(10, 13)
        Me.sp1.TabIndex = 3
        Me.sp1.Text = ":"
        '
        'seclbl
        '
        Me.seclbl.AutoSize = True
        Me.seclbl.ForeColor = System.Drawing.Color.ForestGreen
        Me.seclbl.Location = New System.Drawing.Point(160, 48)
        Me.seclbl.Name = "seclbl"
        Me.seclbl.Size = New System.Drawing.Size(19, 13)
        Me.seclbl.TabIndex = 2
        Me.seclbl.Text = "00"
        '
        'minlbl
        '
        Me.minlbl.AutoSize = True
        Me.minlbl.ForeColor = System.Drawing.Color.DarkCyan
        Me.minlbl.Location = New System.Drawing.Point(82, 55)
        Me.minlbl.Name = "minlbl"
        Me.minlbl.Size = New System.Drawing.Size(19, 13)
        Me.minlbl.TabIndex = 1
        Me.minlbl.Text = "00"
        '
        'hourlbl
        '
        Me.hourlbl.AutoSize = True
        Me.hourlbl.ForeColor = System.Drawing.Color.DarkCyan
        Me.hourlbl.Location = New System.Drawing.Point(42, 55)
        Me.hourlbl.Name = "hourlbl"
        Me.hourlbl.Size = New System.Drawing.Size(19, 13)
        Me.hourlbl.TabIndex = 0
        Me.hourlbl.Text = "00"
        '
        'Timer1
        '
        '
        'Showtimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.bg1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(266, 85)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.OrangeRed
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Showtimer"
        Me.ShowInTaskbar = False
        Me.Text = "Showtimer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents seclbl As System.Windows.Forms.Label
    Friend WithEvents minlbl As System.Windows.Forms.Label
    Friend WithEvents hourlbl As System.Windows.Forms.Label
    Friend WithEvents sp2 As System.Windows.Forms.Label
    Friend WithEvents sp1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
