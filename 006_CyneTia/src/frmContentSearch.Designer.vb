<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContentSearch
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
        Me.components = New System.ComponentModel.Container()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New Glass.GlassButton()
        Me.searchResultsDataGrid = New System.Windows.Forms.DataGridView()
        Me.idColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.countColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sourceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelTerms = New System.Windows.Forms.Panel()
        Me.lblTermsFound = New System.Windows.Forms.Label()
        Me.questionPreviewDataGrid = New System.Windows.Forms.DataGridView()
        Me.termColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.definitionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkOverwriteData = New System.Windows.Forms.CheckBox()
        Me.btnAdd = New Glass.GlassButton()
        Me.lblSetsFound = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.prevPageBtn = New Glass.GlassButton()
        Me.nextPageBtn = New Glass.GlassButton()
        Me.lblPages = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.searchResultsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTerms.SuspendLayout()
        CType(Me.questionPreviewDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsReturn = True
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch.Location = New System.Drawing.Point(12, 12)
        Me.txtSearch.MaxLength = 0
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearch.Size = New System.Drawing.Size(691, 33)
        Me.txtSearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearch.GlowColor = System.Drawing.Color.Orange
        Me.btnSearch.Location = New System.Drawing.Point(618, 48)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSearch.Size = New System.Drawing.Size(85, 35)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Press Enter")
        '
        'searchResultsDataGrid
        '
        Me.searchResultsDataGrid.AllowUserToAddRows = False
        Me.searchResultsDataGrid.AllowUserToDeleteRows = False
        Me.searchResultsDataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.searchResultsDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.searchResultsDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idColumn, Me.NameColumn, Me.countColumn, Me.sourceColumn})
        Me.searchResultsDataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.searchResultsDataGrid.Location = New System.Drawing.Point(12, 89)
        Me.searchResultsDataGrid.MultiSelect = False
        Me.searchResultsDataGrid.Name = "searchResultsDataGrid"
        Me.searchResultsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.searchResultsDataGrid.ShowEditingIcon = False
        Me.searchResultsDataGrid.Size = New System.Drawing.Size(691, 166)
        Me.searchResultsDataGrid.TabIndex = 4
        '
        'idColumn
        '
        Me.idColumn.HeaderText = "Id"
        Me.idColumn.Name = "idColumn"
        Me.idColumn.ReadOnly = True
        Me.idColumn.Visible = False
        '
        'NameColumn
        '
        Me.NameColumn.HeaderText = "Name"
        Me.NameColumn.Name = "NameColumn"
        Me.NameColumn.ReadOnly = True
        Me.NameColumn.Width = 400
        '
        'countColumn
        '
        Me.countColumn.HeaderText = "Count"
        Me.countColumn.Name = "countColumn"
        Me.countColumn.ReadOnly = True
        '
        'sourceColumn
        '
        Me.sourceColumn.HeaderText = "Source"
        Me.sourceColumn.Name = "sourceColumn"
        Me.sourceColumn.ReadOnly = True
        Me.sourceColumn.Visible = False
        '
        'panelTerms
        '
        Me.panelTerms.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelTerms.BackColor = System.Drawing.Color.Transparent
        Me.panelTerms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelTerms.Controls.Add(Me.lblTermsFound)
        Me.panelTerms.Controls.Add(Me.questionPreviewDataGrid)
        Me.panelTerms.Controls.Add(Me.chkOverwriteData)
        Me.panelTerms.Controls.Add(Me.btnAdd)
        Me.panelTerms.Location = New System.Drawing.Point(12, 261)
        Me.panelTerms.Name = "panelTerms"
        Me.panelTerms.Size = New System.Drawing.Size(691, 185)
        Me.panelTerms.TabIndex = 5
        '
        'lblTermsFound
        '
        Me.lblTermsFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTermsFound.AutoSize = True
        Me.lblTermsFound.Location = New System.Drawing.Point(591, 54)
        Me.lblTermsFound.Name = "lblTermsFound"
        Me.lblTermsFound.Size = New System.Drawing.Size(48, 13)
        Me.lblTermsFound.TabIndex = 8
        Me.lblTermsFound.Text = "Terms: 2"
        '
        'questionPreviewDataGrid
        '
        Me.questionPreviewDataGrid.AllowUserToAddRows = False
        Me.questionPreviewDataGrid.AllowUserToDeleteRows = False
        Me.questionPreviewDataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.questionPreviewDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.questionPreviewDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.termColumn, Me.definitionColumn})
        Me.questionPreviewDataGrid.Location = New System.Drawing.Point(12, 9)
        Me.questionPreviewDataGrid.Name = "questionPreviewDataGrid"
        Me.questionPreviewDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.questionPreviewDataGrid.Size = New System.Drawing.Size(573, 145)
        Me.questionPreviewDataGrid.TabIndex = 5
        '
        'termColumn
        '
        Me.termColumn.HeaderText = "Term"
        Me.termColumn.Name = "termColumn"
        Me.termColumn.ReadOnly = True
        Me.termColumn.Width = 250
        '
        'definitionColumn
        '
        Me.definitionColumn.HeaderText = "Definition"
        Me.definitionColumn.Name = "definitionColumn"
        Me.definitionColumn.ReadOnly = True
        Me.definitionColumn.Width = 250
        '
        'chkOverwriteData
        '
        Me.chkOverwriteData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOverwriteData.AutoSize = True
        Me.chkOverwriteData.Checked = True
        Me.chkOverwriteData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOverwriteData.Location = New System.Drawing.Point(591, 3)
        Me.chkOverwriteData.Name = "chkOverwriteData"
        Me.chkOverwriteData.Size = New System.Drawing.Size(88, 30)
        Me.chkOverwriteData.TabIndex = 4
        Me.chkOverwriteData.Text = "Overwrite Data"
        Me.chkOverwriteData.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.GlowColor = System.Drawing.Color.Orange
        Me.btnAdd.Location = New System.Drawing.Point(591, 90)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(90, 61)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add"
        '
        'lblSetsFound
        '
        Me.lblSetsFound.AutoSize = True
        Me.lblSetsFound.Location = New System.Drawing.Point(266, 70)
        Me.lblSetsFound.Name = "lblSetsFound"
        Me.lblSetsFound.Size = New System.Drawing.Size(92, 13)
        Me.lblSetsFound.TabIndex = 6
        Me.lblSetsFound.Text = "0 Sets Displayed"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 449)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Powered by RendaTix"
        '
        'prevPageBtn
        '
        Me.prevPageBtn.BackColor = System.Drawing.SystemColors.Control
        Me.prevPageBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.prevPageBtn.Enabled = False
        Me.prevPageBtn.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prevPageBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.prevPageBtn.GlowColor = System.Drawing.Color.Orange
        Me.prevPageBtn.Location = New System.Drawing.Point(12, 48)
        Me.prevPageBtn.Name = "prevPageBtn"
        Me.prevPageBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.prevPageBtn.Size = New System.Drawing.Size(121, 35)
        Me.prevPageBtn.TabIndex = 2
        Me.prevPageBtn.Text = "Prev. Page"
        Me.ToolTip1.SetToolTip(Me.prevPageBtn, "Alt+Left")
        '
        'nextPageBtn
        '
        Me.nextPageBtn.BackColor = System.Drawing.SystemColors.Control
        Me.nextPageBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.nextPageBtn.Enabled = False
        Me.nextPageBtn.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nextPageBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nextPageBtn.GlowColor = System.Drawing.Color.Orange
        Me.nextPageBtn.Location = New System.Drawing.Point(139, 48)
        Me.nextPageBtn.Name = "nextPageBtn"
        Me.nextPageBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nextPageBtn.Size = New System.Drawing.Size(121, 35)
        Me.nextPageBtn.TabIndex = 3
        Me.nextPageBtn.Text = "Next Page"
        Me.ToolTip1.SetToolTip(Me.nextPageBtn, "Alt+Right")
        '
        'lblPages
        '
        Me.lblPages.AutoSize = True
        Me.lblPages.Location = New System.Drawing.Point(266, 48)
        Me.lblPages.Name = "lblPages"
        Me.lblPages.Size = New System.Drawing.Size(38, 13)
        Me.lblPages.TabIndex = 10
        Me.lblPages.Text = "Page "
        '
        'frmContentSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(715, 469)
        Me.Controls.Add(Me.lblPages)
        Me.Controls.Add(Me.nextPageBtn)
        Me.Controls.Add(Me.prevPageBtn)
        Me.Controls.Add(Me.panelTerms)
        Me.Controls.Add(Me.searchResultsDataGrid)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSetsFound)
        Me.Controls.Add(Me.Label1)
        Me.MinimumSize = New System.Drawing.Size(550, 400)
        Me.Name = "frmContentSearch"
        Me.Text = "Search - Web"
        CType(Me.searchResultsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTerms.ResumeLayout(False)
        Me.panelTerms.PerformLayout()
        CType(Me.questionPreviewDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtSearch As System.Windows.Forms.TextBox
    Public WithEvents btnSearch As Glass.GlassButton
    Friend WithEvents searchResultsDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents panelTerms As System.Windows.Forms.Panel
    Friend WithEvents questionPreviewDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents chkOverwriteData As System.Windows.Forms.CheckBox
    Public WithEvents btnAdd As Glass.GlassButton
    Friend WithEvents lblTermsFound As System.Windows.Forms.Label
    Friend WithEvents lblSetsFound As System.Windows.Forms.Label
    Friend WithEvents termColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents definitionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents prevPageBtn As Glass.GlassButton
    Public WithEvents nextPageBtn As Glass.GlassButton
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents idColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents countColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sourceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
