Partial Class MassMaintDiagnosis

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MassMaintDiagnosis))
        Me.cmbCategories = New Melralin.Solutions.swWindowControls.swComboBox
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtContains = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtIcdCode = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbVisits = New Melralin.Solutions.swWindowControls.swComboBox
        Me.lvVisits = New Melralin.Solutions.swWindowControls.swListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblCase = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbCase = New Melralin.Solutions.swWindowControls.swComboBox
        Me.cbIncludeInactive = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbAdd = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.gbCriteria = New Melralin.Solutions.swWindowControls.swGroupBox
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.fgAvailableCodes = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.rbBottom = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.rbTop = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCriteria.SuspendLayout()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbRemove)
        Me.pnlStandard.Controls.Add(Me.pbAdd)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 584)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbAdd, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbRemove, 0)
        '
        'cmbCategories
        '
        Me.cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategories.Location = New System.Drawing.Point(104, 88)
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.Size = New System.Drawing.Size(360, 26)
        Me.cmbCategories.TabIndex = 1
        Me.cmbCategories.ZColumnName = Nothing
        Me.cmbCategories.ZComboBoxId = 0
        Me.cmbCategories.ZControlId = 0
        Me.cmbCategories.ZDataType = Nothing
        Me.cmbCategories.ZIsKey = False
        Me.cmbCategories.ZTableName = Nothing
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(104, 192)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(128, 16)
        Me.SwLabel5.TabIndex = 6
        Me.SwLabel5.Text = "Available Codes:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(8, 88)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel1.TabIndex = 0
        Me.SwLabel1.Text = "Category:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(8, 120)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel2.TabIndex = 2
        Me.SwLabel2.Text = "Contains:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'txtContains
        '
        Me.txtContains.BackColor = System.Drawing.SystemColors.Window
        Me.txtContains.EnableSpellChecking = False
        Me.txtContains.Location = New System.Drawing.Point(104, 120)
        Me.txtContains.Name = "txtContains"
        Me.txtContains.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContains.Size = New System.Drawing.Size(360, 24)
        Me.txtContains.TabIndex = 3
        Me.txtContains.Z_Val_FieldReference = Nothing
        Me.txtContains.Z_Val_MaskEdit = ""
        Me.txtContains.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtContains.Z_Val_Required = False
        Me.txtContains.Z_Val_ShowErrorIcon = False
        Me.txtContains.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtContains.Z_Val_ValidText = Nothing
        Me.txtContains.ZColumnName = ""
        Me.txtContains.ZControlId = 0
        Me.txtContains.ZDataType = Nothing
        Me.txtContains.ZIsKey = False
        Me.txtContains.ZNotesMiscKey = False
        Me.txtContains.ZScreenPartId = 0
        Me.txtContains.ZTableName = Nothing
        '
        'txtIcdCode
        '
        Me.txtIcdCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtIcdCode.EnableSpellChecking = False
        Me.txtIcdCode.Location = New System.Drawing.Point(104, 152)
        Me.txtIcdCode.Name = "txtIcdCode"
        Me.txtIcdCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIcdCode.Size = New System.Drawing.Size(96, 24)
        Me.txtIcdCode.TabIndex = 5
        Me.txtIcdCode.Z_Val_FieldReference = Nothing
        Me.txtIcdCode.Z_Val_MaskEdit = ""
        Me.txtIcdCode.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtIcdCode.Z_Val_Required = False
        Me.txtIcdCode.Z_Val_ShowErrorIcon = False
        Me.txtIcdCode.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtIcdCode.Z_Val_ValidText = Nothing
        Me.txtIcdCode.ZColumnName = ""
        Me.txtIcdCode.ZControlId = 0
        Me.txtIcdCode.ZDataType = Nothing
        Me.txtIcdCode.ZIsKey = False
        Me.txtIcdCode.ZNotesMiscKey = False
        Me.txtIcdCode.ZScreenPartId = 0
        Me.txtIcdCode.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(8, 152)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel3.TabIndex = 4
        Me.SwLabel3.Text = "ICD Code:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(8, 56)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel4.TabIndex = 8
        Me.SwLabel4.Text = "Visit:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'cmbVisits
        '
        Me.cmbVisits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVisits.Location = New System.Drawing.Point(104, 56)
        Me.cmbVisits.Name = "cmbVisits"
        Me.cmbVisits.Size = New System.Drawing.Size(520, 26)
        Me.cmbVisits.TabIndex = 9
        Me.cmbVisits.ZColumnName = Nothing
        Me.cmbVisits.ZComboBoxId = 0
        Me.cmbVisits.ZControlId = 0
        Me.cmbVisits.ZDataType = Nothing
        Me.cmbVisits.ZIsKey = False
        Me.cmbVisits.ZTableName = Nothing
        '
        'lvVisits
        '
        Me.lvVisits.CheckBoxes = True
        Me.lvVisits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lvVisits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVisits.FullRowSelect = True
        Me.lvVisits.GridLines = True
        Me.lvVisits.HideSelection = False
        Me.lvVisits.Location = New System.Drawing.Point(624, 216)
        Me.lvVisits.MultiSelect = False
        Me.lvVisits.Name = "lvVisits"
        Me.lvVisits.Size = New System.Drawing.Size(344, 360)
        Me.lvVisits.Sorting = System.Windows.Forms.SortOrder.None
        Me.lvVisits.TabIndex = 10
        Me.lvVisits.UseCompatibleStateImageBehavior = False
        Me.lvVisits.View = System.Windows.Forms.View.Details
        Me.lvVisits.ZAllowDelete = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Visits"
        Me.ColumnHeader3.Width = 319
        '
        'lblCase
        '
        Me.lblCase.BackColor = System.Drawing.Color.Transparent
        Me.lblCase.Location = New System.Drawing.Point(8, 24)
        Me.lblCase.Name = "lblCase"
        Me.lblCase.Size = New System.Drawing.Size(88, 23)
        Me.lblCase.TabIndex = 25
        Me.lblCase.Text = "Case:"
        Me.lblCase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCase.ZControlId = 0
        '
        'cmbCase
        '
        Me.cmbCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCase.Location = New System.Drawing.Point(104, 24)
        Me.cmbCase.Name = "cmbCase"
        Me.cmbCase.Size = New System.Drawing.Size(520, 26)
        Me.cmbCase.TabIndex = 26
        Me.cmbCase.ZColumnName = ""
        Me.cmbCase.ZComboBoxId = 17
        Me.cmbCase.ZControlId = 0
        Me.cmbCase.ZDataType = ""
        Me.cmbCase.ZIsKey = False
        Me.cmbCase.ZTableName = Nothing
        '
        'cbIncludeInactive
        '
        Me.cbIncludeInactive.BackColor = System.Drawing.Color.Transparent
        Me.cbIncludeInactive.Location = New System.Drawing.Point(648, 24)
        Me.cbIncludeInactive.Name = "cbIncludeInactive"
        Me.cbIncludeInactive.Size = New System.Drawing.Size(136, 24)
        Me.cbIncludeInactive.TabIndex = 27
        Me.cbIncludeInactive.Text = "Include InActive"
        Me.cbIncludeInactive.UseVisualStyleBackColor = False
        Me.cbIncludeInactive.ZCheckedColor = 0
        Me.cbIncludeInactive.ZColumnName = ""
        Me.cbIncludeInactive.ZControlId = 0
        Me.cbIncludeInactive.ZDatabaseValue = Nothing
        Me.cbIncludeInactive.ZIsKey = False
        Me.cbIncludeInactive.ZSaveValue = "Y"
        Me.cbIncludeInactive.ZTableName = Nothing
        '
        'pbRemove
        '
        Me.pbRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbRemove.Location = New System.Drawing.Point(8, 288)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(64, 64)
        Me.pbRemove.TabIndex = 6
        Me.pbRemove.Text = "Remove"
        Me.pbRemove.ZControlId = 0
        '
        'pbAdd
        '
        Me.pbAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbAdd.Location = New System.Drawing.Point(8, 216)
        Me.pbAdd.Name = "pbAdd"
        Me.pbAdd.Size = New System.Drawing.Size(64, 64)
        Me.pbAdd.TabIndex = 5
        Me.pbAdd.Text = "Add"
        Me.pbAdd.ZControlId = 0
        '
        'gbCriteria
        '
        Me.gbCriteria.Controls.Add(Me.cmbCase)
        Me.gbCriteria.Controls.Add(Me.cbIncludeInactive)
        Me.gbCriteria.Controls.Add(Me.cmbCategories)
        Me.gbCriteria.Controls.Add(Me.SwLabel4)
        Me.gbCriteria.Controls.Add(Me.cmbVisits)
        Me.gbCriteria.Controls.Add(Me.txtIcdCode)
        Me.gbCriteria.Controls.Add(Me.SwLabel3)
        Me.gbCriteria.Controls.Add(Me.txtContains)
        Me.gbCriteria.Controls.Add(Me.SwLabel2)
        Me.gbCriteria.Controls.Add(Me.SwLabel1)
        Me.gbCriteria.Controls.Add(Me.lblCase)
        Me.gbCriteria.Location = New System.Drawing.Point(88, 0)
        Me.gbCriteria.Name = "gbCriteria"
        Me.gbCriteria.Size = New System.Drawing.Size(880, 184)
        Me.gbCriteria.TabIndex = 28
        Me.gbCriteria.TabStop = False
        Me.gbCriteria.Text = "Criteria"
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(632, 192)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(328, 16)
        Me.SwLabel6.TabIndex = 29
        Me.SwLabel6.Text = "Add To / Delete From:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'fgAvailableCodes
        '
        Me.fgAvailableCodes.ColumnInfo = resources.GetString("fgAvailableCodes.ColumnInfo")
        Me.fgAvailableCodes.ExtendLastCol = True
        Me.fgAvailableCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgAvailableCodes.Location = New System.Drawing.Point(96, 216)
        Me.fgAvailableCodes.Name = "fgAvailableCodes"
        Me.fgAvailableCodes.Rows.Count = 1
        Me.fgAvailableCodes.Rows.DefaultSize = 25
        Me.fgAvailableCodes.Size = New System.Drawing.Size(512, 360)
        Me.fgAvailableCodes.StyleInfo = resources.GetString("fgAvailableCodes.StyleInfo")
        Me.fgAvailableCodes.TabIndex = 30
        '
        'rbBottom
        '
        Me.rbBottom.BackColor = System.Drawing.Color.Transparent
        Me.rbBottom.Location = New System.Drawing.Point(536, 190)
        Me.rbBottom.Name = "rbBottom"
        Me.rbBottom.Size = New System.Drawing.Size(72, 20)
        Me.rbBottom.TabIndex = 32
        Me.rbBottom.Text = "Bottom"
        Me.rbBottom.UseVisualStyleBackColor = False
        Me.rbBottom.ZCheckedColor = 0
        Me.rbBottom.ZColumnName = ""
        Me.rbBottom.ZControlId = 0
        Me.rbBottom.ZDatabaseValue = "Male"
        Me.rbBottom.ZFamily = 0
        Me.rbBottom.ZIsKey = False
        Me.rbBottom.ZSaveValue = ""
        Me.rbBottom.ZTableName = Nothing
        '
        'rbTop
        '
        Me.rbTop.BackColor = System.Drawing.Color.Transparent
        Me.rbTop.Location = New System.Drawing.Point(472, 190)
        Me.rbTop.Name = "rbTop"
        Me.rbTop.Size = New System.Drawing.Size(56, 20)
        Me.rbTop.TabIndex = 31
        Me.rbTop.Text = "Top"
        Me.rbTop.UseVisualStyleBackColor = False
        Me.rbTop.ZCheckedColor = 0
        Me.rbTop.ZColumnName = ""
        Me.rbTop.ZControlId = 0
        Me.rbTop.ZDatabaseValue = ""
        Me.rbTop.ZFamily = 1
        Me.rbTop.ZIsKey = False
        Me.rbTop.ZSaveValue = ""
        Me.rbTop.ZTableName = Nothing
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Location = New System.Drawing.Point(352, 192)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(120, 16)
        Me.SwLabel7.TabIndex = 33
        Me.SwLabel7.Text = "Add selected to:"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel7.ZControlId = 0
        '
        'MassMaintDiagnosis
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(978, 584)
        Me.Controls.Add(Me.SwLabel7)
        Me.Controls.Add(Me.rbBottom)
        Me.Controls.Add(Me.rbTop)
        Me.Controls.Add(Me.fgAvailableCodes)
        Me.Controls.Add(Me.SwLabel6)
        Me.Controls.Add(Me.gbCriteria)
        Me.Controls.Add(Me.lvVisits)
        Me.Controls.Add(Me.SwLabel5)
        Me.Name = "MassMaintDiagnosis"
        Me.Text = "Mass Maintenance - Diagnosis"
        Me.ZScreenId = 94
        Me.ZTableName = ""
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.lvVisits, 0)
        Me.Controls.SetChildIndex(Me.gbCriteria, 0)
        Me.Controls.SetChildIndex(Me.SwLabel6, 0)
        Me.Controls.SetChildIndex(Me.fgAvailableCodes, 0)
        Me.Controls.SetChildIndex(Me.rbTop, 0)
        Me.Controls.SetChildIndex(Me.rbBottom, 0)
        Me.Controls.SetChildIndex(Me.SwLabel7, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCriteria.ResumeLayout(False)
        Me.gbCriteria.PerformLayout()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbCategories As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtContains As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtIcdCode As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbVisits As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblCase As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbCase As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cbIncludeInactive As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents lvVisits As Melralin.Solutions.swWindowControls.swListView
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbAdd As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents gbCriteria As Melralin.Solutions.swWindowControls.swGroupBox
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents fgAvailableCodes As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents rbBottom As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbTop As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents SwLabel7 As Melralin.Solutions.swWindowControls.swLabel

End Class
