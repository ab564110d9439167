<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewAll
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
        Me.questionList = New System.Windows.Forms.DataGridView()
        Me.colNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnswer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuestion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.questionList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'questionList
        '
        Me.questionList.AllowUserToAddRows = False
        Me.questionList.AllowUserToDeleteRows = False
        Me.questionList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.questionList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNumber, Me.colAnswer, Me.colQuestion})
        Me.questionList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.questionList.Name = "questionList"
        Me.questionList.ReadOnly = True
        Me.questionList.RowHeadersVisible = False
        Me.questionList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.questionList.TabIndex = 0
        '
        'colNumber
        '
        Me.colNumber.FillWeight = 15.0!
        Me.colNumber.HeaderText = "#"
        Me.colNumber.Name = "colNumber"
        '
        'colAnswer
        '
        Me.colAnswer.HeaderText = "Answer"
        Me.colAnswer.Name = "colAnswer"
        '
        'colQuestion
        '
        Me.colQuestion.HeaderText = "Question"
        Me.colQuestion.Name = "colQuestion"
        '
        'frmViewAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.questionList)
        Me.Name = "frmViewAll"
        Me.Text = "View All Questions"
        CType(Me.questionList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents questionList As System.Windows.Forms.DataGridView
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnswer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuestion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
