<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMath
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnStart = New Glass.GlassButton()
        Me.gbNumbers = New System.Windows.Forms.GroupBox()
        Me.rb12s = New WrappingRadioButton()
        Me.rb11s = New WrappingRadioButton()
        Me.rb10s = New WrappingRadioButton()
        Me.rb9s = New WrappingRadioButton()
        Me.rb8s = New WrappingRadioButton()
        Me.rb7s = New WrappingRadioButton()
        Me.rb6s = New WrappingRadioButton()
        Me.rb5s = New WrappingRadioButton()
        Me.rb4s = New WrappingRadioButton()
        Me.rb3s = New WrappingRadioButton()
        Me.rb2s = New WrappingRadioButton()
        Me.rb1s = New WrappingRadioButton()
        Me.rbAll = New WrappingRadioButton()
        Me.optMixed = New WrappingRadioButton()
        Me.optDivsion = New WrappingRadioButton()
        Me.optMultiplication = New WrappingRadioButton()
        Me.optSubtraction = New WrappingRadioButton()
        Me.optAddition = New WrappingRadioButton()
        Me.lblStats = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gameArea = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.gbNumbers.SuspendLayout()
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(0, 192, 0)
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStart.Font = New System.Drawing.Font("", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStart.GlowColor = System.Drawing.Color.Orange
        Me.btnStart.Location = New System.Drawing.Point(264, 296)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStart.Size = New System.Drawing.Size(121, 73)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnStart, "")
        '
        'gbNumbers
        '
        Me.gbNumbers.BackColor = System.Drawing.Color.Black
        Me.gbNumbers.Controls.Add(Me.rb12s)
        Me.gbNumbers.Controls.Add(Me.rb11s)
        Me.gbNumbers.Controls.Add(Me.rb10s)
        Me.gbNumbers.Controls.Add(Me.rb9s)
        Me.gbNumbers.Controls.Add(Me.rb8s)
        Me.gbNumbers.Controls.Add(Me.rb7s)
        Me.gbNumbers.Controls.Add(Me.rb6s)
        Me.gbNumbers.Controls.Add(Me.rb5s)
        Me.gbNumbers.Controls.Add(Me.rb4s)
        Me.gbNumbers.Controls.Add(Me.rb3s)
        Me.gbNumbers.Controls.Add(Me.rb2s)
        Me.gbNumbers.Controls.Add(Me.rb1s)
        Me.gbNumbers.Controls.Add(Me.rbAll)
        Me.gbNumbers.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbNumbers.ForeColor = System.Drawing.Color.White
        Me.gbNumbers.Location = New System.Drawing.Point(8, 192)
        Me.gbNumbers.Name = "gbNumbers"
        Me.gbNumbers.Padding = New System.Windows.Forms.Padding(0)
        Me.gbNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbNumbers.Size = New System.Drawing.Size(353, 65)
        Me.gbNumbers.TabIndex = 14
        Me.gbNumbers.TabStop = False
        Me.gbNumbers.Text = "Times table"
        Me.ToolTip1.SetToolTip(Me.gbNumbers, "")
        '
        'rb12s
        '
        Me.rb12s.BackColor = System.Drawing.Color.Black
        Me.rb12s.Checked = False
        Me.rb12s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb12s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb12s.ForeColor = System.Drawing.Color.White
        Me.rb12s.Location = New System.Drawing.Point(296, 40)
        Me.rb12s.Name = "rb12s"
        Me.rb12s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb12s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb12s.Size = New System.Drawing.Size(49, 14)
        Me.rb12s.TabIndex = 26
        Me.rb12s.Tag = "12"
        Me.rb12s.Text = "12s"
        Me.ToolTip1.SetToolTip(Me.rb12s, "")
        Me.rb12s.UseVisualStyleBackColor = False
        '
        'rb11s
        '
        Me.rb11s.BackColor = System.Drawing.Color.Black
        Me.rb11s.Checked = False
        Me.rb11s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb11s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb11s.ForeColor = System.Drawing.Color.White
        Me.rb11s.Location = New System.Drawing.Point(248, 40)
        Me.rb11s.Name = "rb11s"
        Me.rb11s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb11s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb11s.Size = New System.Drawing.Size(49, 14)
        Me.rb11s.TabIndex = 25
        Me.rb11s.Tag = "11"
        Me.rb11s.Text = "11s"
        Me.ToolTip1.SetToolTip(Me.rb11s, "")
        Me.rb11s.UseVisualStyleBackColor = False
        '
        'rb10s
        '
        Me.rb10s.BackColor = System.Drawing.Color.Black
        Me.rb10s.Checked = False
        Me.rb10s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb10s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb10s.ForeColor = System.Drawing.Color.White
        Me.rb10s.Location = New System.Drawing.Point(200, 40)
        Me.rb10s.Name = "rb10s"
        Me.rb10s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb10s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb10s.Size = New System.Drawing.Size(49, 14)
        Me.rb10s.TabIndex = 24
        Me.rb10s.Tag = "10"
        Me.rb10s.Text = "10s"
        Me.ToolTip1.SetToolTip(Me.rb10s, "")
        Me.rb10s.UseVisualStyleBackColor = False
        '
        'rb9s
        '
        Me.rb9s.BackColor = System.Drawing.Color.Black
        Me.rb9s.Checked = False
        Me.rb9s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb9s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb9s.ForeColor = System.Drawing.Color.White
        Me.rb9s.Location = New System.Drawing.Point(152, 40)
        Me.rb9s.Name = "rb9s"
        Me.rb9s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb9s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb9s.Size = New System.Drawing.Size(49, 14)
        Me.rb9s.TabIndex = 23
        Me.rb9s.Tag = "9"
        Me.rb9s.Text = "9s"
        Me.ToolTip1.SetToolTip(Me.rb9s, "")
        Me.rb9s.UseVisualStyleBackColor = False
        '
        'rb8s
        '
        Me.rb8s.BackColor = System.Drawing.Color.Black
        Me.rb8s.Checked = False
        Me.rb8s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb8s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb8s.ForeColor = System.Drawing.Color.White
        Me.rb8s.Location = New System.Drawing.Point(112, 40)
        Me.rb8s.Name = "rb8s"
        Me.rb8s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb8s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb8s.Size = New System.Drawing.Size(49, 14)
        Me.rb8s.TabIndex = 22
        Me.rb8s.Tag = "8"
        Me.rb8s.Text = "8s"
        Me.ToolTip1.SetToolTip(Me.rb8s, "")
        Me.rb8s.UseVisualStyleBackColor = False
        '
        'rb7s
        '
        Me.rb7s.BackColor = System.Drawing.Color.Black
        Me.rb7s.Checked = False
        Me.rb7s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb7s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb7s.ForeColor = System.Drawing.Color.White
        Me.rb7s.Location = New System.Drawing.Point(64, 40)
        Me.rb7s.Name = "rb7s"
        Me.rb7s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb7s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb7s.Size = New System.Drawing.Size(41, 14)
        Me.rb7s.TabIndex = 21
        Me.rb7s.Tag = "7"
        Me.rb7s.Text = "7s"
        Me.ToolTip1.SetToolTip(Me.rb7s, "")
        Me.rb7s.UseVisualStyleBackColor = False
        '
        'rb6s
        '
        Me.rb6s.BackColor = System.Drawing.Color.Black
        Me.rb6s.Checked = False
        Me.rb6s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb6s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb6s.ForeColor = System.Drawing.Color.White
        Me.rb6s.Location = New System.Drawing.Point(8, 40)
        Me.rb6s.Name = "rb6s"
        Me.rb6s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb6s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb6s.Size = New System.Drawing.Size(49, 14)
        Me.rb6s.TabIndex = 20
        Me.rb6s.Tag = "6"
        Me.rb6s.Text = "6s"
        Me.ToolTip1.SetToolTip(Me.rb6s, "")
        Me.rb6s.UseVisualStyleBackColor = False
        '
        'rb5s
        '
        Me.rb5s.BackColor = System.Drawing.Color.Black
        Me.rb5s.Checked = False
        Me.rb5s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb5s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb5s.ForeColor = System.Drawing.Color.White
        Me.rb5s.Location = New System.Drawing.Point(296, 16)
        Me.rb5s.Name = "rb5s"
        Me.rb5s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb5s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb5s.Size = New System.Drawing.Size(49, 14)
        Me.rb5s.TabIndex = 19
        Me.rb5s.Tag = "5"
        Me.rb5s.Text = "5s"
        Me.ToolTip1.SetToolTip(Me.rb5s, "")
        Me.rb5s.UseVisualStyleBackColor = False
        '
        'rb4s
        '
        Me.rb4s.BackColor = System.Drawing.Color.Black
        Me.rb4s.Checked = False
        Me.rb4s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb4s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4s.ForeColor = System.Drawing.Color.White
        Me.rb4s.Location = New System.Drawing.Point(248, 16)
        Me.rb4s.Name = "rb4s"
        Me.rb4s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb4s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb4s.Size = New System.Drawing.Size(49, 14)
        Me.rb4s.TabIndex = 18
        Me.rb4s.Tag = "4"
        Me.rb4s.Text = "4s"
        Me.ToolTip1.SetToolTip(Me.rb4s, "")
        Me.rb4s.UseVisualStyleBackColor = False
        '
        'rb3s
        '
        Me.rb3s.BackColor = System.Drawing.Color.Black
        Me.rb3s.Checked = False
        Me.rb3s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb3s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3s.ForeColor = System.Drawing.Color.White
        Me.rb3s.Location = New System.Drawing.Point(200, 16)
        Me.rb3s.Name = "rb3s"
        Me.rb3s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb3s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb3s.Size = New System.Drawing.Size(49, 14)
        Me.rb3s.TabIndex = 17
        Me.rb3s.Tag = "3"
        Me.rb3s.Text = "3s"
        Me.ToolTip1.SetToolTip(Me.rb3s, "")
        Me.rb3s.UseVisualStyleBackColor = False
        '
        'rb2s
        '
        Me.rb2s.BackColor = System.Drawing.Color.Black
        Me.rb2s.Checked = False
        Me.rb2s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb2s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2s.ForeColor = System.Drawing.Color.White
        Me.rb2s.Location = New System.Drawing.Point(152, 16)
        Me.rb2s.Name = "rb2s"
        Me.rb2s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb2s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb2s.Size = New System.Drawing.Size(49, 14)
        Me.rb2s.TabIndex = 16
        Me.rb2s.Tag = "2"
        Me.rb2s.Text = "2s"
        Me.ToolTip1.SetToolTip(Me.rb2s, "")
        Me.rb2s.UseVisualStyleBackColor = False
        '
        'rb1s
        '
        Me.rb1s.BackColor = System.Drawing.Color.Black
        Me.rb1s.Checked = False
        Me.rb1s.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb1s.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1s.ForeColor = System.Drawing.Color.White
        Me.rb1s.Location = New System.Drawing.Point(112, 16)
        Me.rb1s.Name = "rb1s"
        Me.rb1s.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rb1s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb1s.Size = New System.Drawing.Size(49, 14)
        Me.rb1s.TabIndex = 15
        Me.rb1s.Tag = "1"
        Me.rb1s.Text = "1s"
        Me.ToolTip1.SetToolTip(Me.rb1s, "")
        Me.rb1s.UseVisualStyleBackColor = False
        '
        'rbAll
        '
        Me.rbAll.BackColor = System.Drawing.Color.Black
        Me.rbAll.Checked = True
        Me.rbAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAll.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAll.ForeColor = System.Drawing.Color.White
        Me.rbAll.Location = New System.Drawing.Point(8, 16)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.rbAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbAll.Size = New System.Drawing.Size(113, 14)
        Me.rbAll.TabIndex = 1
        Me.rbAll.Tag = "0"
        Me.rbAll.Text = "All"
        Me.ToolTip1.SetToolTip(Me.rbAll, "")
        Me.rbAll.UseVisualStyleBackColor = False
        '
        'optMixed
        '
        Me.optMixed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optMixed.BackColor = System.Drawing.Color.Black
        Me.optMixed.Checked = True
        Me.optMixed.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMixed.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMixed.ForeColor = System.Drawing.Color.White
        Me.optMixed.Location = New System.Drawing.Point(17, 72)
        Me.optMixed.Name = "optMixed"
        Me.optMixed.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.optMixed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMixed.Size = New System.Drawing.Size(215, 14)
        Me.optMixed.TabIndex = 2
        Me.optMixed.Text = "Mixed"
        Me.ToolTip1.SetToolTip(Me.optMixed, "")
        Me.optMixed.UseVisualStyleBackColor = False
        '
        'optDivsion
        '
        Me.optDivsion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optDivsion.BackColor = System.Drawing.Color.Black
        Me.optDivsion.Checked = False
        Me.optDivsion.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDivsion.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDivsion.ForeColor = System.Drawing.Color.White
        Me.optDivsion.Location = New System.Drawing.Point(17, 56)
        Me.optDivsion.Name = "optDivsion"
        Me.optDivsion.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.optDivsion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDivsion.Size = New System.Drawing.Size(215, 14)
        Me.optDivsion.TabIndex = 12
        Me.optDivsion.Text = "Division"
        Me.ToolTip1.SetToolTip(Me.optDivsion, "")
        Me.optDivsion.UseVisualStyleBackColor = False
        '
        'optMultiplication
        '
        Me.optMultiplication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optMultiplication.BackColor = System.Drawing.Color.Black
        Me.optMultiplication.Checked = False
        Me.optMultiplication.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMultiplication.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMultiplication.ForeColor = System.Drawing.Color.White
        Me.optMultiplication.Location = New System.Drawing.Point(17, 40)
        Me.optMultiplication.Name = "optMultiplication"
        Me.optMultiplication.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.optMultiplication.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMultiplication.Size = New System.Drawing.Size(215, 14)
        Me.optMultiplication.TabIndex = 11
        Me.optMultiplication.Text = "Multiplication"
        Me.ToolTip1.SetToolTip(Me.optMultiplication, "")
        Me.optMultiplication.UseVisualStyleBackColor = False
        '
        'optSubtraction
        '
        Me.optSubtraction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optSubtraction.BackColor = System.Drawing.Color.Black
        Me.optSubtraction.Checked = False
        Me.optSubtraction.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSubtraction.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSubtraction.ForeColor = System.Drawing.Color.White
        Me.optSubtraction.Location = New System.Drawing.Point(17, 24)
        Me.optSubtraction.Name = "optSubtraction"
        Me.optSubtraction.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.optSubtraction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSubtraction.Size = New System.Drawing.Size(215, 14)
        Me.optSubtraction.TabIndex = 10
        Me.optSubtraction.Text = "Subtraction"
        Me.ToolTip1.SetToolTip(Me.optSubtraction, "")
        Me.optSubtraction.UseVisualStyleBackColor = False
        '
        'optAddition
        '
        Me.optAddition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optAddition.BackColor = System.Drawing.Color.Black
        Me.optAddition.Checked = False
        Me.optAddition.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAddition.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAddition.ForeColor = System.Drawing.Color.White
        Me.optAddition.Location = New System.Drawing.Point(17, 8)
        Me.optAddition.Name = "optAddition"
        Me.optAddition.RadioLocation = WrappingRadioButton.RadioLocationOptions.Middle
        Me.optAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAddition.Size = New System.Drawing.Size(215, 14)
        Me.optAddition.TabIndex = 9
        Me.optAddition.Text = "Addition"
        Me.ToolTip1.SetToolTip(Me.optAddition, "")
        Me.optAddition.UseVisualStyleBackColor = False
        '
        'lblStats
        '
        Me.lblStats.BackColor = System.Drawing.SystemColors.Control
        Me.lblStats.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStats.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStats.Location = New System.Drawing.Point(312, 408)
        Me.lblStats.Name = "lblStats"
        Me.lblStats.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStats.Size = New System.Drawing.Size(89, 73)
        Me.lblStats.TabIndex = 13
        Me.lblStats.Text = ""
        Me.ToolTip1.SetToolTip(Me.lblStats, "")
        Me.lblStats.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(56, 424)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ""
        Me.ToolTip1.SetToolTip(Me.Label2, "")
        Me.Label2.Visible = False
        '
        'lblDisplay
        '
        Me.lblDisplay.BackColor = System.Drawing.Color.Black
        Me.lblDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDisplay.Font = New System.Drawing.Font("", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.White
        Me.lblDisplay.Location = New System.Drawing.Point(24, 40)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDisplay.Size = New System.Drawing.Size(217, 137)
        Me.lblDisplay.TabIndex = 5
        Me.lblDisplay.Text = ""
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblDisplay, "")
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'gameArea
        '
        Me.gameArea.BackColor = System.Drawing.Color.Black
        Me.gameArea.Cursor = System.Windows.Forms.Cursors.Default
        Me.gameArea.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gameArea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gameArea.Location = New System.Drawing.Point(-4, 0)
        Me.gameArea.Name = "gameArea"
        Me.gameArea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gameArea.Size = New System.Drawing.Size(794, 578)
        Me.gameArea.TabIndex = 27
        Me.gameArea.TabStop = False
        Me.gameArea.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(120, 480)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(321, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = ""
        Me.Label1.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Black
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(24, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(475, 33)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = ""
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.optAddition)
        Me.pnlOptions.Controls.Add(Me.optSubtraction)
        Me.pnlOptions.Controls.Add(Me.optMultiplication)
        Me.pnlOptions.Controls.Add(Me.optDivsion)
        Me.pnlOptions.Controls.Add(Me.optMixed)
        Me.pnlOptions.Location = New System.Drawing.Point(264, 77)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(235, 100)
        Me.pnlOptions.TabIndex = 28
        '
        'frmMath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(786, 552)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.gbNumbers)
        Me.Controls.Add(Me.lblStats)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDisplay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.gameArea)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMath"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.gbNumbers.ResumeLayout(False)
        CType(Me.gameArea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents btnStart As Glass.GlassButton
    Public WithEvents rb12s As WrappingRadioButton
    Public WithEvents rb11s As WrappingRadioButton
    Public WithEvents rb10s As WrappingRadioButton
    Public WithEvents rb9s As WrappingRadioButton
    Public WithEvents rb8s As WrappingRadioButton
    Public WithEvents rb7s As WrappingRadioButton
    Public WithEvents rb6s As WrappingRadioButton
    Public WithEvents rb5s As WrappingRadioButton
    Public WithEvents rb4s As WrappingRadioButton
    Public WithEvents rb3s As WrappingRadioButton
    Public WithEvents rb2s As WrappingRadioButton
    Public WithEvents rb1s As WrappingRadioButton
    Public WithEvents rbAll As WrappingRadioButton
    Public WithEvents gbNumbers As System.Windows.Forms.GroupBox
    Public WithEvents optMixed As WrappingRadioButton
    Public WithEvents optDivsion As WrappingRadioButton
    Public WithEvents optMultiplication As WrappingRadioButton
    Public WithEvents optSubtraction As WrappingRadioButton
    Public WithEvents optAddition As WrappingRadioButton
    Public WithEvents gameArea As System.Windows.Forms.PictureBox
    Public WithEvents lblStats As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblDisplay As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
End Class
