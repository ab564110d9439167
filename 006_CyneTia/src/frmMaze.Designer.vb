<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMaze
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents picTemp As System.Windows.Forms.PictureBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents gameArea As System.Windows.Forms.PictureBox
    Public WithEvents picScore As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblLevel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaze))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picTemp = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gameArea = New System.Windows.Forms.PictureBox()
        Me.picScore = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblScore = New System.Windows.Forms.Label()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTemp
        '
        Me.picTemp.BackColor = System.Drawing.SystemColors.Control
        Me.picTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTemp.Location = New System.Drawing.Point(464, 584)
        Me.picTemp.Name = "picTemp"
        Me.picTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picTemp.Size = New System.Drawing.Size(41, 33)
        Me.picTemp.TabIndex = 1
        Me.picTemp.TabStop = False
        Me.picTemp.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'gameArea
        '
        Me.gameArea.BackColor = System.Drawing.SystemColors.Control
        Me.gameArea.Cursor = System.Windows.Forms.Cursors.Default
        Me.gameArea.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gameArea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gameArea.Location = New System.Drawing.Point(216, 0)
        Me.gameArea.Name = "gameArea"
        Me.gameArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gameArea.Size = New System.Drawing.Size(601, 577)
        Me.gameArea.TabIndex = 4
        Me.gameArea.TabStop = False
        '
        'picScore
        '
        Me.picScore.BackColor = System.Drawing.SystemColors.Control
        Me.picScore.Cursor = System.Windows.Forms.Cursors.Default
        Me.picScore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picScore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picScore.Image = CType(resources.GetObject("picScore.Image"), System.Drawing.Image)
        Me.picScore.Location = New System.Drawing.Point(0, 0)
        Me.picScore.Name = "picScore"
        Me.picScore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picScore.Size = New System.Drawing.Size(217, 573)
        Me.picScore.TabIndex = 5
        Me.picScore.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(560, 608)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(161, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "':' for stats and skill points"
        Me.Label3.Visible = False
        '
        'lblLevel
        '
        Me.lblLevel.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel.Location = New System.Drawing.Point(104, 592)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel.Size = New System.Drawing.Size(129, 33)
        Me.lblLevel.TabIndex = 3
        Me.lblLevel.Text = "Level: 3"
        Me.lblLevel.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(200, 624)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(241, 41)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Press 'H' a time when you have special power after some levels you got to fly ou" & _
    "t of maze."
        Me.Label1.Visible = False
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.lblScore.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.White
        Me.lblScore.Location = New System.Drawing.Point(46, 165)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(146, 63)
        Me.lblScore.TabIndex = 6
        Me.lblScore.Text = "222"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMaze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(814, 573)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.picTemp)
        Me.Controls.Add(Me.gameArea)
        Me.Controls.Add(Me.picScore)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaze"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CyneTia. - Maze"
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblScore As System.Windows.Forms.Label
#End Region
End Class
