<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivationForm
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
        Me.lblForRep = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.lblActivationCode = New System.Windows.Forms.Label()
        Me.txtCode2 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.lblCDkey = New System.Windows.Forms.Label()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblForRep
        '
        Me.lblForRep.AutoSize = True
        Me.lblForRep.Location = New System.Drawing.Point(12, 139)
        Me.lblForRep.Name = "lblForRep"
        Me.lblForRep.Size = New System.Drawing.Size(244, 13)
        Me.lblForRep.TabIndex = 0
        Me.lblForRep.Text = "Your unique Activation Code for Representative:"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(12, 155)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(494, 29)
        Me.txtCode.TabIndex = 1
        '
        'lblActivationCode
        '
        Me.lblActivationCode.AutoSize = True
        Me.lblActivationCode.Location = New System.Drawing.Point(12, 207)
        Me.lblActivationCode.Name = "lblActivationCode"
        Me.lblActivationCode.Size = New System.Drawing.Size(307, 13)
        Me.lblActivationCode.TabIndex = 2
        Me.lblActivationCode.Text = "Type/copy here the Activation Key given by your Representative:"
        '
        'txtCode2
        '
        Me.txtCode2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode2.Location = New System.Drawing.Point(12, 223)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(494, 29)
        Me.txtCode2.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(371, 258)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(135, 37)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(196, 258)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(169, 37)
        Me.btnDone.TabIndex = 5
        Me.btnDone.Text = "Unlock Program"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'lblCDkey
        '
        Me.lblCDkey.AutoSize = True
        Me.lblCDkey.Location = New System.Drawing.Point(12, 71)
        Me.lblCDkey.Name = "lblCDkey"
        Me.lblCDkey.Size = New System.Drawing.Size(131, 13)
        Me.lblCDkey.TabIndex = 6
        Me.lblCDkey.Text = "Type/copy here your CD Key:"
        '
        'txtSerial
        '
        Me.txtSerial.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.Location = New System.Drawing.Point(12, 87)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(494, 29)
        Me.txtSerial.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(497, 43)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Your program is unlocked by the registration, based on the CD Key of your Distribu" & _
            "tor and the PAIR_UNIQUE_CODE given by your Representative at registration. "
        '
        'ActivationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 306)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.lblCDkey)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtCode2)
        Me.Controls.Add(Me.lblActivationCode)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.lblForRep)
        Me.Name = "ActivationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manual Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblForRep As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblActivationCode As System.Windows.Forms.Label
    Friend WithEvents txtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents lblCDkey As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
