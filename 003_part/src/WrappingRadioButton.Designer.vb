<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WrappingRadioButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.rbButton = New clsRadio
        Me.lblText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rbButton
        '
        Me.rbButton.AutoSize = True
        Me.rbButton.Location = New System.Drawing.Point(3, 2)
        Me.rbButton.Name = "rbButton"
        Me.rbButton.Size = New System.Drawing.Size(14, 13)
        Me.rbButton.TabIndex = 0
        Me.rbButton.TabStop = True
        Me.rbButton.UseVisualStyleBackColor = True
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Location = New System.Drawing.Point(18, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(0, 13)
        Me.lblText.TabIndex = 1
        '
        'WrappingRadioButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.rbButton)
        Me.Name = "WrappingRadioButton"
        Me.Size = New System.Drawing.Size(59, 17)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbButton As clsRadio
    Friend WithEvents lblText As System.Windows.Forms.Label

End Class
