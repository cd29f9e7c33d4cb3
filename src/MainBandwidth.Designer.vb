<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainBandwidth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBandwidth))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DailyIn = New System.Windows.Forms.Label()
        Me.DailyOut = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DownloadBar = New System.Windows.Forms.ProgressBar()
        Me.alltime = New System.Windows.Forms.RadioButton()
        Me.year = New System.Windows.Forms.RadioButton()
        Me.month = New System.Windows.Forms.RadioButton()
        Me.Today = New System.Windows.Forms.RadioButton()
        Me.BytesS = New System.Windows.Forms.TextBox()
        Me.MegaS = New System.Windows.Forms.TextBox()
        Me.GigaS = New System.Windows.Forms.TextBox()
        Me.TeraS = New System.Windows.Forms.TextBox()
        Me.PetaS = New System.Windows.Forms.TextBox()
        Me.BytesR = New System.Windows.Forms.TextBox()
        Me.MegaR = New System.Windows.Forms.TextBox()
        Me.GigaR = New System.Windows.Forms.TextBox()
        Me.TeraR = New System.Windows.Forms.TextBox()
        Me.PetaR = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PB = New System.Windows.Forms.Label()
        Me.SaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RptIn = New System.Windows.Forms.Label()
        Me.RptOut = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.currentOUT = New System.Windows.Forms.Label()
        Me.CurrentIN = New System.Windows.Forms.Label()
        Me.SystemTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DisplayBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PurchaseFullVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.picGraph = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.CMS.SuspendLayout()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 700
        '
        'Timer2
        '
        Me.Timer2.Interval = 700
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(776, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "In Today"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(776, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Out Today"
        '
        'DailyIn
        '
        Me.DailyIn.AutoSize = True
        Me.DailyIn.Location = New System.Drawing.Point(849, 50)
        Me.DailyIn.Name = "DailyIn"
        Me.DailyIn.Size = New System.Drawing.Size(39, 13)
        Me.DailyIn.TabIndex = 15
        Me.DailyIn.Text = "Label8"
        '
        'DailyOut
        '
        Me.DailyOut.AutoSize = True
        Me.DailyOut.Location = New System.Drawing.Point(849, 74)
        Me.DailyOut.Name = "DailyOut"
        Me.DailyOut.Size = New System.Drawing.Size(39, 13)
        Me.DailyOut.TabIndex = 16
        Me.DailyOut.Text = "Label9"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DownloadBar)
        Me.GroupBox1.Controls.Add(Me.alltime)
        Me.GroupBox1.Controls.Add(Me.year)
        Me.GroupBox1.Controls.Add(Me.month)
        Me.GroupBox1.Controls.Add(Me.Today)
        Me.GroupBox1.Controls.Add(Me.BytesS)
        Me.GroupBox1.Controls.Add(Me.MegaS)
        Me.GroupBox1.Controls.Add(Me.GigaS)
        Me.GroupBox1.Controls.Add(Me.TeraS)
        Me.GroupBox1.Controls.Add(Me.PetaS)
        Me.GroupBox1.Controls.Add(Me.BytesR)
        Me.GroupBox1.Controls.Add(Me.MegaR)
        Me.GroupBox1.Controls.Add(Me.GigaR)
        Me.GroupBox1.Controls.Add(Me.TeraR)
        Me.GroupBox1.Controls.Add(Me.PetaR)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PB)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 149)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'DownloadBar
        '
        Me.DownloadBar.BackColor = System.Drawing.SystemColors.Control
        Me.DownloadBar.ForeColor = System.Drawing.Color.Lime
        Me.DownloadBar.Location = New System.Drawing.Point(220, 94)
        Me.DownloadBar.Name = "DownloadBar"
        Me.DownloadBar.Size = New System.Drawing.Size(79, 46)
        Me.DownloadBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.DownloadBar.TabIndex = 38
        '
        'alltime
        '
        Me.alltime.AutoSize = True
        Me.alltime.Location = New System.Drawing.Point(234, 28)
        Me.alltime.Name = "alltime"
        Me.alltime.Size = New System.Drawing.Size(62, 17)
        Me.alltime.TabIndex = 37
        Me.alltime.Text = "All Time"
        Me.alltime.UseVisualStyleBackColor = True
        '
        'year
        '
        Me.year.AutoSize = True
        Me.year.Location = New System.Drawing.Point(158, 28)
        Me.year.Name = "year"
        Me.year.Size = New System.Drawing.Size(70, 17)
        Me.year.TabIndex = 36
        Me.year.Text = "This Year"
        Me.year.UseVisualStyleBackColor = True
        '
        'month
        '
        Me.month.AutoSize = True
        Me.month.Location = New System.Drawing.Point(74, 28)
        Me.month.Name = "month"
        Me.month.Size = New System.Drawing.Size(78, 17)
        Me.month.TabIndex = 35
        Me.month.Text = "This Month"
        Me.month.UseVisualStyleBackColor = True
        '
        'Today
        '
        Me.Today.AutoSize = True
        Me.Today.Location = New System.Drawing.Point(16, 28)
        Me.Today.Name = "Today"
        Me.Today.Size = New System.Drawing.Size(55, 17)
        Me.Today.TabIndex = 34
        Me.Today.Text = "Today"
        Me.Today.UseVisualStyleBackColor = True
        '
        'BytesS
        '
        Me.BytesS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BytesS.Enabled = False
        Me.BytesS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BytesS.ForeColor = System.Drawing.Color.Red
        Me.BytesS.Location = New System.Drawing.Point(180, 120)
        Me.BytesS.Name = "BytesS"
        Me.BytesS.ReadOnly = True
        Me.BytesS.Size = New System.Drawing.Size(34, 20)
        Me.BytesS.TabIndex = 31
        Me.BytesS.Text = "0000"
        '
        'MegaS
        '
        Me.MegaS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MegaS.Enabled = False
        Me.MegaS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MegaS.ForeColor = System.Drawing.Color.Red
        Me.MegaS.Location = New System.Drawing.Point(139, 120)
        Me.MegaS.Name = "MegaS"
        Me.MegaS.ReadOnly = True
        Me.MegaS.Size = New System.Drawing.Size(35, 20)
        Me.MegaS.TabIndex = 30
        Me.MegaS.Text = "0000"
        '
        'GigaS
        '
        Me.GigaS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GigaS.Enabled = False
        Me.GigaS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GigaS.ForeColor = System.Drawing.Color.Red
        Me.GigaS.Location = New System.Drawing.Point(98, 120)
        Me.GigaS.Name = "GigaS"
        Me.GigaS.ReadOnly = True
        Me.GigaS.Size = New System.Drawing.Size(35, 20)
        Me.GigaS.TabIndex = 29
        Me.GigaS.Text = "0000"
        '
        'TeraS
        '
        Me.TeraS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TeraS.Enabled = False
        Me.TeraS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeraS.ForeColor = System.Drawing.Color.Red
        Me.TeraS.Location = New System.Drawing.Point(57, 120)
        Me.TeraS.Name = "TeraS"
        Me.TeraS.ReadOnly = True
        Me.TeraS.Size = New System.Drawing.Size(35, 20)
        Me.TeraS.TabIndex = 28
        Me.TeraS.Text = "0000"
        '
        'PetaS
        '
        Me.PetaS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PetaS.Enabled = False
        Me.PetaS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PetaS.ForeColor = System.Drawing.Color.Red
        Me.PetaS.Location = New System.Drawing.Point(16, 120)
        Me.PetaS.Name = "PetaS"
        Me.PetaS.ReadOnly = True
        Me.PetaS.Size = New System.Drawing.Size(35, 20)
        Me.PetaS.TabIndex = 27
        Me.PetaS.Text = "0000"
        '
        'BytesR
        '
        Me.BytesR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BytesR.Enabled = False
        Me.BytesR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BytesR.ForeColor = System.Drawing.Color.DarkGreen
        Me.BytesR.Location = New System.Drawing.Point(179, 94)
        Me.BytesR.Name = "BytesR"
        Me.BytesR.ReadOnly = True
        Me.BytesR.Size = New System.Drawing.Size(34, 20)
        Me.BytesR.TabIndex = 26
        Me.BytesR.Text = "0000"
        '
        'MegaR
        '
        Me.MegaR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MegaR.Enabled = False
        Me.MegaR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MegaR.ForeColor = System.Drawing.Color.DarkGreen
        Me.MegaR.Location = New System.Drawing.Point(138, 94)
        Me.MegaR.Name = "MegaR"
        Me.MegaR.ReadOnly = True
        Me.MegaR.Size = New System.Drawing.Size(35, 20)
        Me.MegaR.TabIndex = 25
        Me.MegaR.Text = "0000"
        '
        'GigaR
        '
        Me.GigaR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GigaR.Enabled = False
        Me.GigaR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GigaR.ForeColor = System.Drawing.Color.DarkGreen
        Me.GigaR.Location = New System.Drawing.Point(97, 94)
        Me.GigaR.Name = "GigaR"
        Me.GigaR.ReadOnly = True
        Me.GigaR.Size = New System.Drawing.Size(35, 20)
        Me.GigaR.TabIndex = 24
        Me.GigaR.Text = "0000"
        '
        'TeraR
        '
        Me.TeraR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TeraR.Enabled = False
        Me.TeraR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeraR.ForeColor = System.Drawing.Color.DarkGreen
        Me.TeraR.Location = New System.Drawing.Point(56, 94)
        Me.TeraR.Name = "TeraR"
        Me.TeraR.ReadOnly = True
        Me.TeraR.Size = New System.Drawing.Size(35, 20)
        Me.TeraR.TabIndex = 23
        Me.TeraR.Text = "0000"
        '
        'PetaR
        '
        Me.PetaR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PetaR.Enabled = False
        Me.PetaR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PetaR.ForeColor = System.Drawing.Color.DarkGreen
        Me.PetaR.Location = New System.Drawing.Point(15, 94)
        Me.PetaR.Name = "PetaR"
        Me.PetaR.ReadOnly = True
        Me.PetaR.Size = New System.Drawing.Size(35, 20)
        Me.PetaR.TabIndex = 22
        Me.PetaR.Text = "0000"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(185, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "KB"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(144, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "MB"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(103, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "GB"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(62, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "TB"
        '
        'PB
        '
        Me.PB.AutoSize = True
        Me.PB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PB.ForeColor = System.Drawing.Color.Black
        Me.PB.Location = New System.Drawing.Point(21, 72)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(23, 13)
        Me.PB.TabIndex = 0
        Me.PB.Text = "PB"
        '
        'SaveTimer
        '
        Me.SaveTimer.Interval = 30000
        '
        'RptIn
        '
        Me.RptIn.AutoSize = True
        Me.RptIn.Location = New System.Drawing.Point(849, 116)
        Me.RptIn.Name = "RptIn"
        Me.RptIn.Size = New System.Drawing.Size(13, 13)
        Me.RptIn.TabIndex = 23
        Me.RptIn.Text = "0"
        '
        'RptOut
        '
        Me.RptOut.AutoSize = True
        Me.RptOut.Location = New System.Drawing.Point(849, 141)
        Me.RptOut.Name = "RptOut"
        Me.RptOut.Size = New System.Drawing.Size(13, 13)
        Me.RptOut.TabIndex = 24
        Me.RptOut.Text = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.currentOUT)
        Me.GroupBox2.Controls.Add(Me.CurrentIN)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 69)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(137, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "KBps"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label3.Location = New System.Drawing.Point(137, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "KBps"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Sending"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Receiving"
        '
        'currentOUT
        '
        Me.currentOUT.AutoSize = True
        Me.currentOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.currentOUT.ForeColor = System.Drawing.Color.Red
        Me.currentOUT.Location = New System.Drawing.Point(86, 45)
        Me.currentOUT.Name = "currentOUT"
        Me.currentOUT.Size = New System.Drawing.Size(14, 13)
        Me.currentOUT.TabIndex = 12
        Me.currentOUT.Text = "0"
        '
        'CurrentIN
        '
        Me.CurrentIN.AutoSize = True
        Me.CurrentIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentIN.ForeColor = System.Drawing.Color.DarkGreen
        Me.CurrentIN.Location = New System.Drawing.Point(86, 16)
        Me.CurrentIN.Name = "CurrentIN"
        Me.CurrentIN.Size = New System.Drawing.Size(14, 13)
        Me.CurrentIN.TabIndex = 11
        Me.CurrentIN.Text = "0"
        '
        'SystemTray
        '
        Me.SystemTray.ContextMenuStrip = Me.CMS
        Me.SystemTray.Icon = CType(resources.GetObject("SystemTray.Icon"), System.Drawing.Icon)
        Me.SystemTray.Text = "Bandwidth Usage Monitor"
        Me.SystemTray.Visible = True
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayBarToolStripMenuItem, Me.ToolStripMenuItem1, Me.ReportsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem3, Me.PurchaseFullVersionToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(187, 176)
        '
        'DisplayBarToolStripMenuItem
        '
        Me.DisplayBarToolStripMenuItem.CheckOnClick = True
        Me.DisplayBarToolStripMenuItem.Name = "DisplayBarToolStripMenuItem"
        Me.DisplayBarToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DisplayBarToolStripMenuItem.Text = "Display Bar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(183, 6)
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(183, 6)
        '
        'PurchaseFullVersionToolStripMenuItem
        '
        Me.PurchaseFullVersionToolStripMenuItem.Name = "PurchaseFullVersionToolStripMenuItem"
        Me.PurchaseFullVersionToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.PurchaseFullVersionToolStripMenuItem.Text = "Purchase Full Version"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(183, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'picGraph
        '
        Me.picGraph.BackColor = System.Drawing.Color.Transparent
        Me.picGraph.Location = New System.Drawing.Point(192, 15)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(120, 50)
        Me.picGraph.TabIndex = 29
        Me.picGraph.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 237)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(326, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 30000
        '
        'MainBandwidth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 259)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.picGraph)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.RptOut)
        Me.Controls.Add(Me.RptIn)
        Me.Controls.Add(Me.DailyOut)
        Me.Controls.Add(Me.DailyIn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainBandwidth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bandwidth Usage Monitor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.CMS.ResumeLayout(False)
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DailyIn As System.Windows.Forms.Label
    Friend WithEvents DailyOut As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PB As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BytesS As System.Windows.Forms.TextBox
    Friend WithEvents MegaS As System.Windows.Forms.TextBox
    Friend WithEvents GigaS As System.Windows.Forms.TextBox
    Friend WithEvents TeraS As System.Windows.Forms.TextBox
    Friend WithEvents PetaS As System.Windows.Forms.TextBox
    Friend WithEvents BytesR As System.Windows.Forms.TextBox
    Friend WithEvents MegaR As System.Windows.Forms.TextBox
    Friend WithEvents GigaR As System.Windows.Forms.TextBox
    Friend WithEvents TeraR As System.Windows.Forms.TextBox
    Friend WithEvents PetaR As System.Windows.Forms.TextBox
    Friend WithEvents month As System.Windows.Forms.RadioButton
    Friend WithEvents Today As System.Windows.Forms.RadioButton
    Friend WithEvents alltime As System.Windows.Forms.RadioButton
    Friend WithEvents year As System.Windows.Forms.RadioButton
    Friend WithEvents SaveTimer As System.Windows.Forms.Timer
    Friend WithEvents RptIn As System.Windows.Forms.Label
    Friend WithEvents RptOut As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents currentOUT As System.Windows.Forms.Label
    Friend WithEvents CurrentIN As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SystemTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DisplayBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents DownloadBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseFullVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

End Class
