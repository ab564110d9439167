<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.lblSplashSlogan = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblLoading
        '
        Me.lblLoading.AutoSize = True
        Me.lblLoading.BackColor = System.Drawing.Color.Transparent
        Me.lblLoading.Location = New System.Drawing.Point(12, 99)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(54, 13)
        Me.lblLoading.TabIndex = 0
        Me.lblLoading.Text = "Loading..."
        '
        'lblSplashSlogan
        '
        Me.lblSplashSlogan.AutoSize = True
        Me.lblSplashSlogan.BackColor = System.Drawing.Color.Transparent
        Me.lblSplashSlogan.Location = New System.Drawing.Point(221, 99)
        Me.lblSplashSlogan.Name = "lblSplashSlogan"
        Me.lblSplashSlogan.Size = New System.Drawing.Size(162, 13)
        Me.lblSplashSlogan.TabIndex = 1
        Me.lblSplashSlogan.Text = "Freistellen wird auch einfach"
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.splash
        Me.ClientSize = New System.Drawing.Size(395, 121)
        Me.Controls.Add(Me.lblSplashSlogan)
        Me.Controls.Add(Me.lblLoading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents lblSplashSlogan As System.Windows.Forms.Label
End Class
