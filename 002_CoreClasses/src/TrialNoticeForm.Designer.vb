<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrialNoticeForm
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

    Public _toolTip As System.Windows.Forms.ToolTip
    Public WithEvents btnBuy As System.Windows.Forms.Button
    Public WithEvents btnContinue As System.Windows.Forms.Button
    Public WithEvents lblTimeLeft As System.Windows.Forms.Label
    Public WithEvents UniLabel2 As System.Windows.Forms.Label
    Public WithEvents UniLabel1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrialNoticeForm))
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBuy = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.lblTimeLeft = New System.Windows.Forms.Label
        Me.UniLabel2 = New System.Windows.Forms.Label
        Me.UniLabel1 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.btnEnterFullSerial = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        '_toolTip
        '
        Me._toolTip.IsBalloon = True
        '
        'btnBuy
        '
        Me.btnBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuy.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuy.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBuy.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBuy.Location = New System.Drawing.Point(843, 520)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuy.Size = New System.Drawing.Size(153, 33)
        Me.btnBuy.TabIndex = 0
        Me.btnBuy.Text = "Buy Now"
        Me._toolTip.SetToolTip(Me.btnBuy, "Purchase a " & CoreClasses.[Global].productName & " serial.")
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.BackColor = System.Drawing.SystemColors.Control
        Me.btnContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnContinue.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnContinue.Location = New System.Drawing.Point(715, 520)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnContinue.Size = New System.Drawing.Size(121, 33)
        Me.btnContinue.TabIndex = 1
        Me.btnContinue.Text = "Continue"
        Me._toolTip.SetToolTip(Me.btnContinue, "Continues to use " & CoreClasses.[Global].productName & " in trial mode.")
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTimeLeft.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeLeft.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLeft.ForeColor = System.Drawing.Color.Black
        Me.lblTimeLeft.Location = New System.Drawing.Point(451, 528)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeLeft.Size = New System.Drawing.Size(249, 25)
        Me.lblTimeLeft.TabIndex = 2
        Me.lblTimeLeft.Text = "Time left: 20 Days"
        '
        'UniLabel2
        '
        Me.UniLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.UniLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UniLabel2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UniLabel2.ForeColor = System.Drawing.Color.Black
        Me.UniLabel2.Location = New System.Drawing.Point(8, 8)
        Me.UniLabel2.Name = "UniLabel2"
        Me.UniLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UniLabel2.Size = New System.Drawing.Size(766, 49)
        Me.UniLabel2.TabIndex = 3
        Me.UniLabel2.Text = "Thank you for downloading Lightspeed Pro! If you like it, consider buying a seria" & _
            "l to get unlimited commands and efficiency percentages!"
        Me.UniLabel2.Visible = False
        '
        'UniLabel1
        '
        Me.UniLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.UniLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UniLabel1.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 1)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1001, 513)
        Me.WebBrowser1.TabIndex = 5
        Me.WebBrowser1.Url = New System.Uri("http://trial.example/register.php", System.UriKind.Absolute)
        '
        'btnEnterFullSerial
        '
        Me.btnEnterFullSerial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnterFullSerial.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnterFullSerial.ForeColor = System.Drawing.Color.Black
        Me.btnEnterFullSerial.Location = New System.Drawing.Point(11, 519)
        Me.btnEnterFullSerial.Name = "btnEnterFullSerial"
        Me.btnEnterFullSerial.Size = New System.Drawing.Size(138, 33)
        Me.btnEnterFullSerial.TabIndex = 6
        Me.btnEnterFullSerial.Text = "I already have a fullversion serial"
        '
        'TrialNoticeForm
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
        Me.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 30)
        Me.Name = "TrialPanel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Lightspeed Pro Trial Edition"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnEnterFullSerial As System.Windows.Forms.Button
End Class
