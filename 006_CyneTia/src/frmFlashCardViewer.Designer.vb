<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFlashCardViewer
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCard = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCard
        '
        Me.lblCard.BackColor = System.Drawing.Color.White
        Me.lblCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCard.Name = "lblCard"
        Me.lblCard.TabIndex = 0
        Me.lblCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFlashCardViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 360)
        Me.Controls.Add(Me.lblCard)
        Me.Name = "frmFlashCardViewer"
        Me.Text = "Flash Cards"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCard As System.Windows.Forms.Label
End Class
