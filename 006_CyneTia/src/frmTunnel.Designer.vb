<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTunnel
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents prbShield As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.prbShield = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gameArea = New System.Windows.Forms.PictureBox
        Me.lblShield = New System.Windows.Forms.Label
        Me.lblTunnelInstructions = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'prbShield
        '
        Me.prbShield.Location = New System.Drawing.Point(272, 72)
        Me.prbShield.Name = "prbShield"
        Me.prbShield.Size = New System.Drawing.Size(153, 17)
        Me.prbShield.TabIndex = 3
        Me.prbShield.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'gameArea
        '
        Me.gameArea.BackColor = System.Drawing.Color.Black
        Me.gameArea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gameArea.Cursor = System.Windows.Forms.Cursors.Default
        Me.gameArea.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gameArea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gameArea.Location = New System.Drawing.Point(0, 104)
        Me.gameArea.Name = "gameArea"
        Me.gameArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gameArea.Size = New System.Drawing.Size(432, 345)
        Me.gameArea.TabIndex = 2
        Me.gameArea.TabStop = False
        '
        'lblShield
        '
        Me.lblShield.BackColor = System.Drawing.Color.Transparent
        Me.lblShield.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShield.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShield.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShield.Location = New System.Drawing.Point(272, 54)
        Me.lblShield.Name = "lblShield"
        Me.lblShield.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShield.Size = New System.Drawing.Size(153, 19)
        Me.lblShield.TabIndex = 4
        Me.lblShield.Text = "Protection Shield:"
        Me.lblShield.Visible = False
        '
        'lblTunnelInstructions
        '
        Me.lblTunnelInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblTunnelInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTunnelInstructions.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTunnelInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTunnelInstructions.Location = New System.Drawing.Point(16, 32)
        Me.lblTunnelInstructions.Name = "lblTunnelInstructions"
        Me.lblTunnelInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTunnelInstructions.Size = New System.Drawing.Size(249, 65)
        Me.lblTunnelInstructions.TabIndex = 1
        Me.lblTunnelInstructions.Text = "Use your arrow keys to cross the tunnel. Hit arrow keys to move the space ship. D" & _
            "on't crash into the walls."
        Me.lblTunnelInstructions.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Comic Sans MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(24, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(313, 33)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Space Ship Tunnel Game"
        Me.lblTitle.Visible = False
        '
        'frmTunnel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(625, 665)
        Me.Controls.Add(Me.prbShield)
        Me.Controls.Add(Me.gameArea)
        Me.Controls.Add(Me.lblShield)
        Me.Controls.Add(Me.lblTunnelInstructions)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTunnel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Space Ship Tunnel Game"
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents gameArea As System.Windows.Forms.PictureBox
    Public WithEvents lblShield As System.Windows.Forms.Label
    Public WithEvents lblTunnelInstructions As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
End Class
