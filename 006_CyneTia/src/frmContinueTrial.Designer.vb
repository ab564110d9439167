<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmContinueTrial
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnBuy As Glass.GlassButton
    Public WithEvents btnContinue As Glass.GlassButton
    Public WithEvents lblTimeLeft As System.Windows.Forms.Label
    Public WithEvents UniLabel2 As System.Windows.Forms.Label
    Public WithEvents UniLabel1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContinueTrial))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBuy = New Glass.GlassButton
        Me.btnContinue = New Glass.GlassButton
        Me.lblTimeLeft = New System.Windows.Forms.Label
        Me.UniLabel2 = New System.Windows.Forms.Label
        Me.UniLabel1 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.btnEnterFullSerial = New Glass.GlassButton
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnBuy
        '
        Me.btnBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuy.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuy.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBuy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBuy.GlowColor = System.Drawing.Color.Orange
        Me.btnBuy.Location = New System.Drawing.Point(794, 520)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuy.Size = New System.Drawing.Size(202, 33)
        Me.btnBuy.TabIndex = 0
        Me.btnBuy.Text = "Buy Now"
        Me.ToolTip1.SetToolTip(Me.btnBuy, "Click this button to buy the full version of the software")
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.BackColor = System.Drawing.SystemColors.Control
        Me.btnContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnContinue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnContinue.GlowColor = System.Drawing.Color.Orange
        Me.btnContinue.Location = New System.Drawing.Point(622, 519)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnContinue.Size = New System.Drawing.Size(166, 33)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.Text = "Free Trial Continue"
        Me.ToolTip1.SetToolTip(Me.btnContinue, "Click this button to continue free trial version of the software")
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTimeLeft.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLeft.ForeColor = System.Drawing.Color.Black
        Me.lblTimeLeft.Location = New System.Drawing.Point(248, 529)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeLeft.Size = New System.Drawing.Size(368, 25)
        Me.lblTimeLeft.TabIndex = 2
        Me.lblTimeLeft.Text = "{0}"
        Me.lblTimeLeft.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UniLabel2
        '
        Me.UniLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.UniLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UniLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UniLabel2.ForeColor = System.Drawing.Color.Black
        Me.UniLabel2.Location = New System.Drawing.Point(8, 8)
        Me.UniLabel2.Name = "UniLabel2"
        Me.UniLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UniLabel2.Size = New System.Drawing.Size(766, 49)
        Me.UniLabel2.TabIndex = 3
        Me.UniLabel2.Text = "Continue free trial after 30 days"
        Me.UniLabel2.Visible = False
        '
        'UniLabel1
        '
        Me.UniLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.UniLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UniLabel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UniLabel1.ForeColor = System.Drawing.Color.Black
        Me.UniLabel1.Location = New System.Drawing.Point(8, 64)
        Me.UniLabel1.Name = "UniLabel1"
        Me.UniLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UniLabel1.Size = New System.Drawing.Size(769, 473)
        Me.UniLabel1.TabIndex = 4
        Me.UniLabel1.Text = resources.GetString("UniLabel1.Text")
        Me.UniLabel1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 1)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1001, 513)
        Me.WebBrowser1.TabIndex = 5
        Me.WebBrowser1.Url = New System.Uri("http://www.vendor.example/buy_now.php", System.UriKind.Absolute)
        '
        'btnEnterFullSerial
        '
        Me.btnEnterFullSerial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnterFullSerial.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnterFullSerial.ForeColor = System.Drawing.Color.Black
        Me.btnEnterFullSerial.GlowColor = System.Drawing.Color.Orange
        Me.btnEnterFullSerial.Location = New System.Drawing.Point(11, 519)
        Me.btnEnterFullSerial.Name = "btnEnterFullSerial"
        Me.btnEnterFullSerial.Size = New System.Drawing.Size(180, 33)
        Me.btnEnterFullSerial.TabIndex = 6
        Me.btnEnterFullSerial.Text = "Enter Full Version Registration"
        '
        'frmContinueTrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 558)
        Me.Controls.Add(Me.btnEnterFullSerial)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.lblTimeLeft)
        Me.Controls.Add(Me.UniLabel2)
        Me.Controls.Add(Me.UniLabel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 30)
        Me.Name = "frmContinueTrial"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Continue Trial"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnEnterFullSerial As Glass.GlassButton
End Class
