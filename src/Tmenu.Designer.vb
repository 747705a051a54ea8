<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tmenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tmenu))
        Me.hdr = New System.Windows.Forms.Panel()
        Me.menulbl = New System.Windows.Forms.Label()
        Me.clzbtn = New System.Windows.Forms.Panel()
        Me.bdypnl = New System.Windows.Forms.Panel()
        Me.menupnl5 = New System.Windows.Forms.Panel()
        Me.menupnl4 = New System.Windows.Forms.Panel()
        Me.menupnl3 = New System.Windows.Forms.Panel()
        Me.menupnl2 = New System.Windows.Forms.Panel()
        Me.menupnl1 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.hdr.SuspendLayout()
        Me.bdypnl.SuspendLayout()
        Me.menupnl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'hdr
        '
        Me.hdr.BackColor = System.Drawing.Color.DarkGray
        Me.hdr.BackgroundImage = My.Resources.Resources.bg1
        Me.hdr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.hdr.Controls.Add(Me.menulbl)
        Me.hdr.Controls.Add(Me.clzbtn)
        Me.hdr.Location = New System.Drawing.Point(0, 0)
        Me.hdr.Name = "hdr"
        Me.hdr.Size = New System.Drawing.Size(160, 25)
        Me.hdr.TabIndex = 2
        '
        'menulbl
        '
        Me.menulbl.AutoSize = True
        Me.menulbl.BackColor = System.Drawing.Color.Transparent
        Me.menulbl.ForeColor = System.Drawing.Color.DarkMagenta
        Me.menulbl.Location = New System.Drawing.Point(4, 4)
        Me.menulbl.Name = "menulbl"
        Me.menulbl.Size = New System.Drawing.Size(34, 13)
        Me.menulbl.TabIndex = 1
        Me.menulbl.Text = "Menu"
        '
        'clzbtn
        '
        Me.clzbtn.BackColor = System.Drawing.Color.Transparent
        Me.clzbtn.BackgroundImage = My.Resources.Resources.clz1
        Me.clzbtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.clzbtn.Location = New System.Drawing.Point(136, 1)
        Me.clzbtn.Name = "clzbtn"
        Me.clzbtn.Size = New System.Drawing.Size(23, 23)
        Me.clzbtn.TabIndex = 0
        '
        'bdypnl
        '
        Me.bdypnl.BackgroundImage = My.Resources.Resources.bg1
        Me.bdypnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bdypnl.Controls.Add(Me.menupnl5)
        Me.bdypnl.Controls.Add(Me.menupnl4)
        Me.bdypnl.Controls.Add(Me.menupnl3)
        Me.bdypnl.Controls.Add(Me.menupnl2)
        Me.bdypnl.Controls.Add(Me.menupnl1)
        Me.bdypnl.Location = New System.Drawing.Point(0, 24)
        Me.bdypnl.Name = "bdypnl"
        Me.bdypnl.Size = New System.Drawing.Size(160, 160)
        Me.bdypnl.TabIndex = 1
        '
        'menupnl5
        '
        Me.menupnl5.BackColor = System.Drawing.Color.Transparent
        Me.menupnl5.BackgroundImage = My.Resources.Resources.abtbg
        Me.menupnl5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menupnl5.Location = New System.Drawing.Point(0, 96)
        Me.menupnl5.Name = "menupnl5"
        Me.menupnl5.Size = New System.Drawing.Size(160, 31)
        Me.menupnl5.TabIndex = 4
        '
        'menupnl4
        '
        Me.menupnl4.BackColor = System.Drawing.Color.Transparent
        Me.menupnl4.BackgroundImage = My.Resources.Resources.clzz1
        Me.menupnl4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menupnl4.Location = New System.Drawing.Point(0, 127)
        Me.menupnl4.Name = "menupnl4"
        Me.menupnl4.Size = New System.Drawing.Size(160, 31)
        Me.menupnl4.TabIndex = 3
        '
        'menupnl3
        '
        Me.menupnl3.BackColor = System.Drawing.Color.Transparent
        Me.menupnl3.BackgroundImage = My.Resources.Resources.rst1
        Me.menupnl3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menupnl3.Location = New System.Drawing.Point(0, 65)
        Me.menupnl3.Name = "menupnl3"
        Me.menupnl3.Size = New System.Drawing.Size(160, 31)
        Me.menupnl3.TabIndex = 2
        '
        'menupnl2
        '
        Me.menupnl2.BackColor = System.Drawing.Color.Transparent
        Me.menupnl2.BackgroundImage = My.Resources.Resources.stp1
        Me.menupnl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.menupnl2.Location = New System.Drawing.Point(0, 34)
        Me.menupnl2.Name = "menupnl2"
        Me.menupnl2.Size = New System.Drawing.Size(160, 31)
        Me.menupnl2.TabIndex = 1
        '
        'menupnl1
        '
        Me.menupnl1.BackColor = System.Drawing.Color.Transparent
        Me.menupnl1.Controls.Add(Me.CheckBox1)
        Me.menupnl1.Location = New System.Drawing.Point(0, 3)
        Me.menupnl1.Name = "menupnl1"
        Me.menupnl1.Size = New System.Drawing.Size(160, 31)
        Me.menupnl1.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBox1.ForeColor = System.Drawing.Color.Green
        Me.CheckBox1.Location = New System.Drawing.Point(12, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Show Timer Dialog Box"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Tmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(160, 183)
        Me.Controls.Add(Me.hdr)
        Me.Controls.Add(Me.bdypnl)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Tmenu"
        Me.ShowInTaskbar = False
        Me.Text = "menu"
        Me.hdr.ResumeLayout(False)
        Me.hdr.PerformLayout()
        Me.bdypnl.ResumeLayout(False)
        Me.menupnl1.ResumeLayout(False)
        Me.menupnl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bdypnl As System.Windows.Forms.Panel
    Friend WithEvents hdr As System.Windows.Forms.Panel
    Friend WithEvents clzbtn As System.Windows.Forms.Panel
    Friend WithEvents menulbl As System.Windows.Forms.Label
    Friend WithEvents menupnl5 As System.Windows.Forms.Panel
    Friend WithEvents menupnl4 As System.Windows.Forms.Panel
    Friend WithEvents menupnl3 As System.Windows.Forms.Panel
    Friend WithEvents menupnl2 As System.Windows.Forms.Panel
    Friend WithEvents menupnl1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
