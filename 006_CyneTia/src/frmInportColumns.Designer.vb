<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInportColumns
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
        Me.components = New System.ComponentModel.Container
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.btnImport = New System.Windows.Forms.Button
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.grpStep1 = New System.Windows.Forms.GroupBox
        Me.lblBrowseTip = New System.Windows.Forms.Label
        Me.lblExcelTip = New System.Windows.Forms.Label
        Me.grpStep2 = New System.Windows.Forms.GroupBox
        Me.lblSelectColumns = New System.Windows.Forms.Label
        Me.lblStep3 = New System.Windows.Forms.Label
        Me.lblImport = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStep1.SuspendLayout()
        Me.grpStep2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Location = New System.Drawing.Point(7, 48)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 61
        Me.DataGridView1.Size = New System.Drawing.Size(640, 301)
        Me.DataGridView1.TabIndex = 3
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(551, 508)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(108, 30)
        Me.btnImport.TabIndex = 4
        Me.btnImport.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.btnImport, "Imports everything in the above table into CyneTia.")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFile.Location = New System.Drawing.Point(122, 51)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(422, 25)
        Me.txtFile.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(10, 50)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(97, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse..."
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "Select the location of the file to be imported.")
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'grpStep1
        '
        Me.grpStep1.BackColor = System.Drawing.Color.Transparent
        Me.grpStep1.Controls.Add(Me.lblBrowseTip)
        Me.grpStep1.Controls.Add(Me.lblExcelTip)
        Me.grpStep1.Controls.Add(Me.btnBrowse)
        Me.grpStep1.Controls.Add(Me.txtFile)
        Me.grpStep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStep1.Location = New System.Drawing.Point(12, 12)
        Me.grpStep1.Name = "grpStep1"
        Me.grpStep1.Size = New System.Drawing.Size(652, 112)
        Me.grpStep1.TabIndex = 6
        Me.grpStep1.TabStop = False
        Me.grpStep1.Text = "Step 1: Find the file to be imported:"
        '
        'lblBrowseTip
        '
        Me.lblBrowseTip.AutoSize = True
        Me.lblBrowseTip.Location = New System.Drawing.Point(4, 25)
        Me.lblBrowseTip.Name = "lblBrowseTip"
        Me.lblBrowseTip.Size = New System.Drawing.Size(514, 17)
        Me.lblBrowseTip.TabIndex = 7
        Me.lblBrowseTip.Text = "Click on the browse button below to select the file containing the questions to b" & _
            "e imported."
        '
        'lblExcelTip
        '
        Me.lblExcelTip.AutoSize = True
        Me.lblExcelTip.Location = New System.Drawing.Point(6, 75)
        Me.lblExcelTip.Name = "lblExcelTip"
        Me.lblExcelTip.Size = New System.Drawing.Size(548, 34)
        Me.lblExcelTip.TabIndex = 6
        Me.lblExcelTip.Text = "To import questions kept in Excel, first save the worksheet as a tab delimited or" & _
            vbCrLf & "comma delimited file."
        '
        'grpStep2
        '
        Me.grpStep2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStep2.BackColor = System.Drawing.Color.Transparent
        Me.grpStep2.Controls.Add(Me.lblSelectColumns)
        Me.grpStep2.Controls.Add(Me.DataGridView1)
        Me.grpStep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStep2.Location = New System.Drawing.Point(12, 134)
        Me.grpStep2.Name = "grpStep2"
        Me.grpStep2.Size = New System.Drawing.Size(653, 355)
        Me.grpStep2.TabIndex = 7
        Me.grpStep2.TabStop = False
        Me.grpStep2.Text = "Step 2: Select what type of data is in each column"
        '
        'lblSelectColumns
        '
        Me.lblSelectColumns.AutoSize = True
        Me.lblSelectColumns.Location = New System.Drawing.Point(6, 25)
        Me.lblSelectColumns.Name = "lblSelectColumns"
        Me.lblSelectColumns.Size = New System.Drawing.Size(522, 17)
        Me.lblSelectColumns.TabIndex = 6
        Me.lblSelectColumns.Text = "Select the (1) name of the column, (2) one of the correct answers, (3) one of the " & _
            "incorrect answers, (4) an extra answer step, (5) an extra step, (6) part of the " & _
            "path."
        '
        'lblStep3
        '
        Me.lblStep3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStep3.AutoSize = True
        Me.lblStep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep3.Location = New System.Drawing.Point(8, 499)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(46, 17)
        Me.lblStep3.TabIndex = 7
        Me.lblStep3.Text = "Step 3"
        '
        'lblImport
        '
        Me.lblImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImport.AutoSize = True
        Me.lblImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImport.Location = New System.Drawing.Point(8, 527)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(284, 17)
        Me.lblImport.TabIndex = 8
        Me.lblImport.Text = "Click here to import the questions into CyneTia ->"
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(548, 492)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(47, 13)
        Me.lblCount.TabIndex = 9
        Me.lblCount.Text = "0 found"
        '
        'frmInportColumns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(677, 550)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblImport)
        Me.Controls.Add(Me.lblStep3)
        Me.Controls.Add(Me.grpStep2)
        Me.Controls.Add(Me.grpStep1)
        Me.Controls.Add(Me.btnImport)
        Me.Name = "frmInportColumns"
        Me.Text = "Tab and Comma Delimited Importer"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStep1.ResumeLayout(False)
        Me.grpStep1.PerformLayout()
        Me.grpStep2.ResumeLayout(False)
        Me.grpStep2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents grpStep1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExcelTip As System.Windows.Forms.Label
    Friend WithEvents grpStep2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSelectColumns As System.Windows.Forms.Label
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblBrowseTip As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
