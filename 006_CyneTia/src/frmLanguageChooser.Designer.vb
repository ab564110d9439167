<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanguageChooser
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstLanguages = New System.Windows.Forms.ListBox()
        Me.btnOK = New Glass.GlassButton()
        Me.SuspendLayout()
        '
        'lstLanguages
        '
        Me.lstLanguages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLanguages.FormattingEnabled = True
        Me.lstLanguages.IntegralHeight = False
        Me.lstLanguages.Location = New System.Drawing.Point(12, 12)
        Me.lstLanguages.Name = "lstLanguages"
        Me.lstLanguages.Size = New System.Drawing.Size(238, 319)
        Me.lstLanguages.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.GlowColor = System.Drawing.Color.Orange
        Me.btnOK.Location = New System.Drawing.Point(12, 337)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(238, 45)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'frmLanguageChooser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(262, 394)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstLanguages)
        Me.MinimumSize = New System.Drawing.Size(200, 300)
        Me.Name = "frmLanguageChooser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sprache wählen"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstLanguages As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As Glass.GlassButton
End Class
