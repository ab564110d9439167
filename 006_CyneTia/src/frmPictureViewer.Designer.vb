Partial Class frmPictureViewer
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents btnLoad As System.Windows.Forms.Button
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Button1 As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPictureViewer))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.btnLoad = New System.Windows.Forms.Button
		Me.btnSave = New System.Windows.Forms.Button
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.Button1 = New System.Windows.Forms.Button
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.Location = New System.Drawing.Point(8, 40)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(360, 240)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'btnLoad
		'
		Me.btnLoad.Location = New System.Drawing.Point(8, 8)
		Me.btnLoad.Name = "btnLoad"
		Me.btnLoad.Size = New System.Drawing.Size(75, 23)
		Me.btnLoad.TabIndex = 1
		Me.btnLoad.Text = "Load"
		'
		'btnSave
		'
		Me.btnSave.Location = New System.Drawing.Point(88, 8)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(75, 23)
		Me.btnSave.TabIndex = 2
		Me.btnSave.Text = "Save ..."
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(200, 8)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 3
		Me.Button1.Text = "Button1"
		'
		'frmPictureViewer
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(374, 286)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.btnLoad)
		Me.Controls.Add(Me.PictureBox1)
		Me.Icon = CType(resources.GetObject(c.ar(-1384863295)), System.Drawing.Icon)
		Me.Name = "frmPictureViewer"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = c.ar(-1384844132)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class
