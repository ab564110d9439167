<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdSysInfo As Glass.GlassButton
    Public WithEvents btnClose As Glass.GlassButton
    Public WithEvents lblDefinitions As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents lblSupportForm As System.Windows.Forms.Label
    Public WithEvents lblBy As System.Windows.Forms.Label
    Public WithEvents lblWebsiteTorveLia As System.Windows.Forms.Label
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lblEmail As System.Windows.Forms.Label
    Public WithEvents lblWebsite As System.Windows.Forms.Label
    Public WithEvents lblForum As System.Windows.Forms.Label
    Public WithEvents lblFax As System.Windows.Forms.Label
    Public WithEvents lblPhone As System.Windows.Forms.Label
    Public WithEvents lblContact As System.Windows.Forms.Label
    Public WithEvents lblAddress As System.Windows.Forms.Label
    Public WithEvents lblCopyright As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSysInfo = New Glass.GlassButton()
        Me.btnClose = New Glass.GlassButton()
        Me.lblDefinitions = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.lblSupportForm = New System.Windows.Forms.Label()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.lblWebsiteTorveLia = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblForum = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'cmdSysInfo
        '
        Me.cmdSysInfo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSysInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSysInfo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSysInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSysInfo.GlowColor = System.Drawing.Color.Orange
        Me.cmdSysInfo.Location = New System.Drawing.Point(272, 8)
        Me.cmdSysInfo.Name = "cmdSysInfo"
        Me.cmdSysInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSysInfo.Size = New System.Drawing.Size(165, 63)
        Me.cmdSysInfo.TabIndex = 1
        Me.cmdSysInfo.Text = "System Info"
        Me.ToolTip1.SetToolTip(Me.cmdSysInfo, "Click to view info about your system.")
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.GlowColor = System.Drawing.Color.Orange
        Me.btnClose.Location = New System.Drawing.Point(360, 304)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(85, 61)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Click when you're done.")
        '
        'lblDefinitions
        '
        Me.lblDefinitions.BackColor = System.Drawing.Color.Transparent
        Me.lblDefinitions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefinitions.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefinitions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefinitions.Location = New System.Drawing.Point(8, 264)
        Me.lblDefinitions.Name = "lblDefinitions"
        Me.lblDefinitions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDefinitions.Size = New System.Drawing.Size(337, 101)
        Me.lblDefinitions.TabIndex = 14
        Me.lblDefinitions.Text = "Version:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version mostly has to do with features and stability." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Revision:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Revisions are only bug fixes and s" & _
            "mall changes."
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(251, 58)
        Me.Image1.TabIndex = 15
        Me.Image1.TabStop = False
        '
        'lblSupportForm
        '
        Me.lblSupportForm.BackColor = System.Drawing.Color.Transparent
        Me.lblSupportForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupportForm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupportForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSupportForm.Location = New System.Drawing.Point(8, 120)
        Me.lblSupportForm.Name = "lblSupportForm"
        Me.lblSupportForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupportForm.Size = New System.Drawing.Size(430, 16)
        Me.lblSupportForm.TabIndex = 13
        Me.lblSupportForm.Text = "Support Form"
        '
        'lblBy
        '
        Me.lblBy.BackColor = System.Drawing.Color.Transparent
        Me.lblBy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBy.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBy.Location = New System.Drawing.Point(12, 212)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBy.Size = New System.Drawing.Size(101, 24)
        Me.lblBy.TabIndex = 4
        Me.lblBy.Text = "By:"
        '
        'lblWebsiteTorveLia
        '
        Me.lblWebsiteTorveLia.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsiteTorveLia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebsiteTorveLia.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsiteTorveLia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebsiteTorveLia.Location = New System.Drawing.Point(57, 203)
        Me.lblWebsiteTorveLia.Name = "lblWebsiteTorveLia"
        Me.lblWebsiteTorveLia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebsiteTorveLia.Size = New System.Drawing.Size(254, 33)
        Me.lblWebsiteTorveLia.TabIndex = 5
        Me.lblWebsiteTorveLia.Text = "Example Tech"
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(190, 73)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(255, 15)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version"
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmail.Location = New System.Drawing.Point(8, 136)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmail.Size = New System.Drawing.Size(429, 16)
        Me.lblEmail.TabIndex = 12
        Me.lblEmail.Text = "info(at)example-tech(dot)example"
        '
        'lblWebsite
        '
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebsite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebsite.Location = New System.Drawing.Point(8, 88)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebsite.Size = New System.Drawing.Size(429, 16)
        Me.lblWebsite.TabIndex = 11
        Me.lblWebsite.Text = "http://www.example-tech.example"
        '
        'lblForum
        '
        Me.lblForum.BackColor = System.Drawing.Color.Transparent
        Me.lblForum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblForum.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblForum.Location = New System.Drawing.Point(8, 104)
        Me.lblForum.Name = "lblForum"
        Me.lblForum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblForum.Size = New System.Drawing.Size(429, 16)
        Me.lblForum.TabIndex = 10
        Me.lblForum.Text = "http://forum.example-tech.example/"
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFax.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFax.Location = New System.Drawing.Point(8, 168)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFax.Size = New System.Drawing.Size(437, 16)
        Me.lblFax.TabIndex = 9
        Me.lblFax.Text = "Not yet available."
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPhone.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPhone.Location = New System.Drawing.Point(8, 152)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPhone.Size = New System.Drawing.Size(430, 16)
        Me.lblPhone.TabIndex = 8
        Me.lblPhone.Text = "Not yet available."
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.Transparent
        Me.lblContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContact.Font = New System.Drawing.Font("Verdana", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContact.Location = New System.Drawing.Point(8, 56)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContact.Size = New System.Drawing.Size(243, 25)
        Me.lblContact.TabIndex = 7
        Me.lblContact.Text = "Contact"
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.Location = New System.Drawing.Point(8, 184)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress.Size = New System.Drawing.Size(429, 33)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Not yet available here."
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyright.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.Location = New System.Drawing.Point(8, 236)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyright.Size = New System.Drawing.Size(346, 37)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.Text = "All rights reserved. Reproductions prohibited."
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(450, 377)
        Me.Controls.Add(Me.lblWebsiteTorveLia)
        Me.Controls.Add(Me.cmdSysInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDefinitions)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.lblSupportForm)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.lblForum)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblCopyright)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(363, 190)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About frmAbout"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
