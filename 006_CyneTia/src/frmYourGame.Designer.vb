<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmYourGame
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents tmrStudyPopup As System.Windows.Forms.Timer
	Public WithEvents txtConfirm As System.Windows.Forms.TextBox
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents cboTime As System.Windows.Forms.ComboBox
	Public WithEvents btnStudy As Glass.GlassButton
	Public WithEvents lblConfirm As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lblAutopilotStudy As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYourGame))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtConfirm = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cboTime = New System.Windows.Forms.ComboBox
        Me.btnStudy = New Glass.GlassButton
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lblConfirm = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tmrStudyPopup = New System.Windows.Forms.Timer(Me.components)
        Me.lblAutopilotStudy = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtConfirm
        '
        Me.txtConfirm.AcceptsReturn = True
        Me.txtConfirm.BackColor = System.Drawing.SystemColors.Window
        Me.txtConfirm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConfirm.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConfirm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtConfirm.Location = New System.Drawing.Point(224, 72)
        Me.txtConfirm.MaxLength = 0
        Me.txtConfirm.Name = c.ar(-1384881095)
        Me.txtConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConfirm.Size = New System.Drawing.Size(177, 20)
        Me.txtConfirm.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtConfirm, c.ar(-1384881080))
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(224, 48)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = c.ar(-1384881037)
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(177, 20)
        Me.txtPassword.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtPassword, c.ar(-1384881080))
        '
        'cboTime
        '
        Me.cboTime.BackColor = System.Drawing.SystemColors.Window
        Me.cboTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTime.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTime.Items.AddRange(New Object() {c.ar(-1384880763), c.ar(-1384880744), c.ar(-1384880722), c.ar(-1384880700), c.ar(-1384880678)})
        Me.cboTime.Location = New System.Drawing.Point(224, 16)
        Me.cboTime.Name = c.ar(-1384880653)
        Me.cboTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTime.Size = New System.Drawing.Size(177, 22)
        Me.cboTime.TabIndex = 1
        Me.cboTime.Text = c.ar(-1384880895)
        Me.ToolTip1.SetToolTip(Me.cboTime, c.ar(-1384880875))
        '
        'btnStudy
        '
        Me.btnStudy.BackColor = System.Drawing.SystemColors.Control
        Me.btnStudy.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStudy.Font = New System.Drawing.Font(c.ar(-1384859654), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStudy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStudy.GlowColor = System.Drawing.Color.Orange
        Me.btnStudy.Location = New System.Drawing.Point(224, 104)
        Me.btnStudy.Name = c.ar(-1384880837)
        Me.btnStudy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStudy.Size = New System.Drawing.Size(173, 37)
        Me.btnStudy.TabIndex = 0
        Me.btnStudy.Text = c.ar(-1384880824)
        Me.ToolTip1.SetToolTip(Me.btnStudy, c.ar(-1384874460))
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txtConfirm)
        Me.Frame1.Controls.Add(Me.txtPassword)
        Me.Frame1.Controls.Add(Me.cboTime)
        Me.Frame1.Controls.Add(Me.btnStudy)
        Me.Frame1.Controls.Add(Me.lblConfirm)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(56, 72)
        Me.Frame1.Name = c.ar(-1384880809)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(417, 153)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = c.ar(-1384880798)
        '
        'lblConfirm
        '
        Me.lblConfirm.BackColor = System.Drawing.Color.Transparent
        Me.lblConfirm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConfirm.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConfirm.Location = New System.Drawing.Point(8, 80)
        Me.lblConfirm.Name = c.ar(-1384880778)
        Me.lblConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConfirm.Size = New System.Drawing.Size(210, 12)
        Me.lblConfirm.TabIndex = 8
        Me.lblConfirm.Text = c.ar(-1384881527)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = c.ar(-1384863618)
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(201, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = c.ar(-1384881499)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = c.ar(-1384858743)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(217, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = c.ar(-1384881468)
        '
        'tmrStudyPopup
        '
        Me.tmrStudyPopup.Interval = 60000
        '
        'lblAutopilotStudy
        '
        Me.lblAutopilotStudy.BackColor = System.Drawing.Color.Transparent
        Me.lblAutopilotStudy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutopilotStudy.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutopilotStudy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAutopilotStudy.Location = New System.Drawing.Point(16, 8)
        Me.lblAutopilotStudy.Name = c.ar(-1384881422)
        Me.lblAutopilotStudy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutopilotStudy.Size = New System.Drawing.Size(529, 73)
        Me.lblAutopilotStudy.TabIndex = 4
        Me.lblAutopilotStudy.Text = resources.GetString(c.ar(-1384881654))
        '
        'frmYourGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(553, 231)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.lblAutopilotStudy)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(c.ar(-1384860495), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject(c.ar(-1384863295)), System.Drawing.Icon)
        Me.Name = c.ar(-1384881623)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = c.ar(-1384881605)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
