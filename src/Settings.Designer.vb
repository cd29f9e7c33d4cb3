<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.cmb_network = New System.Windows.Forms.ComboBox()
        Me.netwrk_select = New System.Windows.Forms.Label()
        Me.startup_chk = New System.Windows.Forms.CheckBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.daily_txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.monthly_txt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmb_network
        '
        Me.cmb_network.FormattingEnabled = True
        Me.cmb_network.Location = New System.Drawing.Point(8, 36)
        Me.cmb_network.Name = "cmb_network"
        Me.cmb_network.Size = New System.Drawing.Size(206, 21)
        Me.cmb_network.TabIndex = 7
        '
        'netwrk_select
        '
        Me.netwrk_select.AutoSize = True
        Me.netwrk_select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.netwrk_select.Location = New System.Drawing.Point(5, 18)
        Me.netwrk_select.Name = "netwrk_select"
        Me.netwrk_select.Size = New System.Drawing.Size(147, 15)
        Me.netwrk_select.TabIndex = 8
        Me.netwrk_select.Text = "Select Network to Monitor"
        '
        'startup_chk
        '
        Me.startup_chk.AutoSize = True
        Me.startup_chk.Location = New System.Drawing.Point(8, 129)
        Me.startup_chk.Name = "startup_chk"
        Me.startup_chk.Size = New System.Drawing.Size(181, 17)
        Me.startup_chk.TabIndex = 9
        Me.startup_chk.Text = "Start automatically with Windows"
        Me.startup_chk.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(139, 164)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(75, 23)
        Me.btn_save.TabIndex = 10
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(58, 164)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(75, 23)
        Me.btn_Reset.TabIndex = 11
        Me.btn_Reset.Text = "Reset Logs"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'daily_txt
        '
        Me.daily_txt.Location = New System.Drawing.Point(152, 63)
        Me.daily_txt.MaxLength = 4
        Me.daily_txt.Name = "daily_txt"
        Me.daily_txt.Size = New System.Drawing.Size(30, 20)
        Me.daily_txt.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Daily Bandwidth Limit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(188, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "GB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(188, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "GB"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Monthly Bandwidth Limit"
        '
        'monthly_txt
        '
        Me.monthly_txt.Location = New System.Drawing.Point(152, 89)
        Me.monthly_txt.MaxLength = 4
        Me.monthly_txt.Name = "monthly_txt"
        Me.monthly_txt.Size = New System.Drawing.Size(30, 20)
        Me.monthly_txt.TabIndex = 15
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 196)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.monthly_txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.daily_txt)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.startup_chk)
        Me.Controls.Add(Me.netwrk_select)
        Me.Controls.Add(Me.cmb_network)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_network As System.Windows.Forms.ComboBox
    Friend WithEvents netwrk_select As System.Windows.Forms.Label
    Friend WithEvents startup_chk As System.Windows.Forms.CheckBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents daily_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents monthly_txt As System.Windows.Forms.TextBox
End Class
