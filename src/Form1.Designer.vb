<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowTimerBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGPnl = New System.Windows.Forms.Panel()
        Me.bdypnl = New System.Windows.Forms.Panel()
        Me.slmenupnl = New System.Windows.Forms.Panel()
        Me.extbtn = New System.Windows.Forms.Panel()
        Me.extlbl = New System.Windows.Forms.Label()
        Me.vwbtn = New System.Windows.Forms.Panel()
        Me.vwlbl = New System.Windows.Forms.Label()
        Me.Abutbtn = New System.Windows.Forms.Panel()
        Me.abtlbl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MinutesComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lockpnl = New System.Windows.Forms.Panel()
        Me.Lgofpnl = New System.Windows.Forms.Panel()
        Me.Restartpnl = New System.Windows.Forms.Panel()
        Me.Shutdownpnl = New System.Windows.Forms.Panel()
        Me.headrpnl = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Clzpnl = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.BGPnl.SuspendLayout()
        Me.bdypnl.SuspendLayout()
        Me.slmenupnl.SuspendLayout()
        Me.extbtn.SuspendLayout()
        Me.vwbtn.SuspendLayout()
        Me.Abutbtn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.headrpnl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowTimerBoxToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitNowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 70)
        '
        'ShowTimerBoxToolStripMenuItem
        '
        Me.ShowTimerBoxToolStripMenuItem.Name = "ShowTimerBoxToolStripMenuItem"
        Me.ShowTimerBoxToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ShowTimerBoxToolStripMenuItem.Text = "Show Timer Box"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitNowToolStripMenuItem
        '
        Me.ExitNowToolStripMenuItem.Name = "ExitNowToolStripMenuItem"
        Me.ExitNowToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ExitNowToolStripMenuItem.Text = "Exit Now"
        '
        'BGPnl
        '
        Me.BGPnl.BackColor = System.Drawing.Color.Transparent
        Me.BGPnl.BackgroundImage = My.Resources.Resources.bg1
        Me.BGPnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BGPnl.Controls.Add(Me.bdypnl)
        Me.BGPnl.Controls.Add(Me.headrpnl)
        Me.BGPnl.Location = New System.Drawing.Point(0, 0)
        Me.BGPnl.Name = "BGPnl"
        Me.BGPnl.Size = New System.Drawing.Size(313, 228)
        Me.BGPnl.TabIndex = 6
        '
        'bdypnl
        '
        Me.bdypnl.BackgroundImage = My.Resources.Resources.bg1
        Me.bdypnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bdypnl.Controls.Add(Me.slmenupnl)
        Me.bdypnl.Controls.Add(Me.Panel1)
        Me.bdypnl.Controls.Add(Me.lockpnl)
        Me.bdypnl.Controls.Add(Me.Lgofpnl)
        Me.bdypnl.Controls.Add(Me.Restartpnl)
        Me.bdypnl.Controls.Add(Me.Shutdownpnl)
        Me.bdypnl.Location = New System.Drawing.Point(1, 28)
        Me.bdypnl.Name = "bdypnl"
        Me.bdypnl.Size = New System.Drawing.Size(312, 201)
        Me.bdypnl.TabIndex = 1
        '
        'slmenupnl
        '
        Me.slmenupnl.BackgroundImage = My.Resources.Resources.bg1
        Me.slmenupnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.slmenupnl.Controls.Add(Me.extbtn)
        Me.slmenupnl.Controls.Add(Me.vwbtn)
        Me.slmenupnl.Controls.Add(Me.Abutbtn)
        Me.slmenupnl.Location = New System.Drawing.Point(3, -1)
        Me.slmenupnl.Name = "slmenupnl"
        Me.slmenupnl.Size = New System.Drawing.Size(94, 78)
        Me.slmenupnl.TabIndex = 7
        '
        'extbtn
        '
        Me.extbtn.Controls.Add(Me.extlbl)
        Me.extbtn.Location = New System.Drawing.Point(0, 52)
        Me.extbtn.Name = "extbtn"
        Me.extbtn.Size = New System.Drawing.Size(94, 25)
        Me.extbtn.TabIndex = 2
        '
        'extlbl
        '
        Me.extlbl.AutoSize = True
        Me.extlbl.Location = New System.Drawing.Point(3, 3)
        Me.extlbl.Name = "extlbl"
        Me.extlbl.Size = New System.Drawing.Size(49, 13)
        Me.extlbl.TabIndex = 0
        Me.extlbl.Text = "Exit Now"
        '
        'vwbtn
        '
        Me.vwbtn.Controls.Add(Me.vwlbl)
        Me.vwbtn.Location = New System.Drawing.Point(0, 27)
        Me.vwbtn.Name = "vwbtn"
        Me.vwbtn.Size = New System.Drawing.Size(94, 25)
        Me.vwbtn.TabIndex = 1
        '
        'vwlbl
        '
        Me.vwlbl.AutoSize = True
        Me.vwlbl.Location = New System.Drawing.Point(2, 4)
        Me.vwlbl.Name = "vwlbl"
        Me.vwlbl.Size = New System.Drawing.Size(68, 13)
        Me.vwlbl.TabIndex = 1
        Me.vwlbl.Text = "Visit Website"
        '
        'Abutbtn
        '
        Me.Abutbtn.Controls.Add(Me.abtlbl)
        Me.Abutbtn.Location = New System.Drawing.Point(0, 2)
        Me.Abutbtn.Name = "Abutbtn"
        Me.Abutbtn.Size = New System.Drawing.Size(94, 25)
        Me.Abutbtn.TabIndex = 0
        '
        'abtlbl
        '
        Me.abtlbl.AutoSize = True
        Me.abtlbl.Location = New System.Drawing.Point(3, 4)
        Me.abtlbl.Name = "abtlbl"
        Me.abtlbl.Size = New System.Drawing.Size(35, 13)
        Me.abtlbl.TabIndex = 0
        Me.abtlbl.Text = "About"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.lblbg
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.MinutesComboBox)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(306, 54)
        Me.Panel1.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Set Time -"
        '
        'MinutesComboBox
        '
        Me.MinutesComboBox.BackColor = System.Drawing.Color.Silver
        Me.MinutesComboBox.ForeColor = System.Drawing.Color.OrangeRed
        Me.MinutesComboBox.FormattingEnabled = True
        Me.MinutesComboBox.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.MinutesComboBox.Location = New System.Drawing.Point(174, 22)
        Me.MinutesComboBox.Name = "MinutesComboBox"
        Me.MinutesComboBox.Size = New System.Drawing.Size(54, 21)
        Me.MinutesComboBox.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(171, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Minutes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(108, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Hour"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Silver
        Me.TextBox1.ForeColor = System.Drawing.Color.OrangeRed
        Me.TextBox1.Location = New System.Drawing.Point(110, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(56, 20)
        Me.TextBox1.TabIndex = 0
        '
        'lockpnl
        '
        Me.lockpnl.BackgroundImage = My.Resources.Resources.lck1
        Me.lockpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lockpnl.Location = New System.Drawing.Point(156, 127)
        Me.lockpnl.Name = "lockpnl"
        Me.lockpnl.Size = New System.Drawing.Size(153, 70)
        Me.lockpnl.TabIndex = 9
        '
        'Lgofpnl
        '
        Me.Lgofpnl.BackgroundImage = My.Resources.Resources.lf1
        Me.Lgofpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Lgofpnl.Location = New System.Drawing.Point(3, 127)
        Me.Lgofpnl.Name = "Lgofpnl"
        Me.Lgofpnl.Size = New System.Drawing.Size(153, 70)
        Me.Lgofpnl.TabIndex = 8
        '
        'Restartpnl
        '
        Me.Restartpnl.BackgroundImage = My.Resources.Resources.rt1
        Me.Restartpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Restartpnl.Location = New System.Drawing.Point(156, 57)
        Me.Restartpnl.Name = "Restartpnl"
        Me.Restartpnl.Size = New System.Drawing.Size(153, 70)
        Me.Restartpnl.TabIndex = 7
        '
        'Shutdownpnl
        '
        Me.Shutdownpnl.BackgroundImage = My.Resources.Resources.sd1
        Me.Shutdownpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Shutdownpnl.Location = New System.Drawing.Point(3, 57)
        Me.Shutdownpnl.Name = "Shutdownpnl"
        Me.Shutdownpnl.Size = New System.Drawing.Size(153, 70)
        Me.Shutdownpnl.TabIndex = 6
        '
        'headrpnl
        '
        Me.headrpnl.BackgroundImage = My.Resources.Resources.bg1
        Me.headrpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.headrpnl.Controls.Add(Me.PictureBox1)
        Me.headrpnl.Controls.Add(Me.Label3)
        Me.headrpnl.Controls.Add(Me.Clzpnl)
        Me.headrpnl.Location = New System.Drawing.Point(1, 2)
        Me.headrpnl.Name = "headrpnl"
        Me.headrpnl.Size = New System.Drawing.Size(311, 30)
        Me.headrpnl.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._2c_shutdown
        Me.PictureBox1.Location = New System.Drawing.Point(2, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 27)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 10.25!)
        Me.Label3.Location = New System.Drawing.Point(34, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Label3"
        '
        'Clzpnl
        '
        Me.Clzpnl.BackColor = System.Drawing.Color.Transparent
        Me.Clzpnl.BackgroundImage = My.Resources.Resources.clz1
        Me.Clzpnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Clzpnl.Location = New System.Drawing.Point(284, 1)
        Me.Clzpnl.Name = "Clzpnl"
        Me.Clzpnl.Size = New System.Drawing.Size(25, 24)
        Me.Clzpnl.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(313, 228)
        Me.Controls.Add(Me.BGPnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "ShutDown"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.BGPnl.ResumeLayout(False)
        Me.bdypnl.ResumeLayout(False)
        Me.slmenupnl.ResumeLayout(False)
        Me.extbtn.ResumeLayout(False)
        Me.extbtn.PerformLayout()
        Me.vwbtn.ResumeLayout(False)
        Me.vwbtn.PerformLayout()
        Me.Abutbtn.ResumeLayout(False)
        Me.Abutbtn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.headrpnl.ResumeLayout(False)
        Me.headrpnl.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MinutesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowTimerBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGPnl As System.Windows.Forms.Panel
    Friend WithEvents bdypnl As System.Windows.Forms.Panel
    Friend WithEvents lockpnl As System.Windows.Forms.Panel
    Friend WithEvents Lgofpnl As System.Windows.Forms.Panel
    Friend WithEvents Restartpnl As System.Windows.Forms.Panel
    Friend WithEvents Shutdownpnl As System.Windows.Forms.Panel
    Friend WithEvents headrpnl As System.Windows.Forms.Panel
    Friend WithEvents Clzpnl As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents slmenupnl As System.Windows.Forms.Panel
    Friend WithEvents extbtn As System.Windows.Forms.Panel
    Friend WithEvents vwbtn As System.Windows.Forms.Panel
    Friend WithEvents Abutbtn As System.Windows.Forms.Panel
    Friend WithEvents abtlbl As System.Windows.Forms.Label
    Friend WithEvents vwlbl As System.Windows.Forms.Label
    Friend WithEvents extlbl As System.Windows.Forms.Label

End Class
