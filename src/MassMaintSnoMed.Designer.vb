Partial Class MassMaintSnoMed
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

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

    Friend WithEvents lvDiagnosisUsed As Melralin.Solutions.swWindowControls.swListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbGetSnoMed As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents fgSnomedToUpdate As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbWrapText As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lblCase As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbCase As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents pbUpdate As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbIncludeInactive As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents lvVisits As Melralin.Solutions.swWindowControls.swListView
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents pbClearScreen As Melralin.Solutions.swWindowControls.swButtonGeneric

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MassMaintSnoMed))
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.lblCase = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbCase = New Melralin.Solutions.swWindowControls.swComboBox
        Me.pbUpdate = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.lvVisits = New Melralin.Solutions.swWindowControls.swListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.cbIncludeInactive = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pbClearScreen = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.lvDiagnosisUsed = New Melralin.Solutions.swWindowControls.swListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.pbGetSnoMed = New Melralin.Solutions.swWindowControls.swButton
        Me.fgSnomedToUpdate = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbWrapText = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgSnomedToUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbClearScreen)
        Me.pnlStandard.Controls.Add(Me.pbUpdate)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 584)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbUpdate, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbClearScreen, 0)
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
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(104, 48)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel4.TabIndex = 8
        Me.SwLabel4.Text = "Visits:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'lblCase
        '
        Me.lblCase.BackColor = System.Drawing.Color.Transparent
        Me.lblCase.Location = New System.Drawing.Point(88, 16)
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
        Me.cmbCase.Location = New System.Drawing.Point(184, 16)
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
        'pbUpdate
        '
        Me.pbUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbUpdate.Location = New System.Drawing.Point(8, 216)
        Me.pbUpdate.Name = "pbUpdate"
        Me.pbUpdate.Size = New System.Drawing.Size(64, 64)
        Me.pbUpdate.TabIndex = 5
        Me.pbUpdate.Text = "Update"
        Me.pbUpdate.ZControlId = 0
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(88, 288)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(256, 28)
        Me.SwLabel6.TabIndex = 29
        Me.SwLabel6.Text = "ICD / SNOMED Mapping:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'lvVisits
        '
        Me.lvVisits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvVisits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVisits.FullRowSelect = True
        Me.lvVisits.GridLines = True
        Me.lvVisits.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvVisits.HideSelection = False
        Me.lvVisits.Location = New System.Drawing.Point(88, 72)
        Me.lvVisits.MultiSelect = False
        Me.lvVisits.Name = "lvVisits"
        Me.lvVisits.Size = New System.Drawing.Size(344, 200)
        Me.lvVisits.TabIndex = 34
        Me.lvVisits.UseCompatibleStateImageBehavior = False
        Me.lvVisits.View = System.Windows.Forms.View.Details
        Me.lvVisits.ZAllowDelete = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Visits"
        Me.ColumnHeader1.Width = 319
        '
        'cbIncludeInactive
        '
        Me.cbIncludeInactive.BackColor = System.Drawing.Color.Transparent
        Me.cbIncludeInactive.Location = New System.Drawing.Point(720, 16)
        Me.cbIncludeInactive.Name = "cbIncludeInactive"
        Me.cbIncludeInactive.Size = New System.Drawing.Size(136, 24)
        Me.cbIncludeInactive.TabIndex = 35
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
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(456, 48)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(131, 24)
        Me.SwLabel2.TabIndex = 37
        Me.SwLabel2.Text = "Diagnosis Used:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'pbClearScreen
        '
        Me.pbClearScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbClearScreen.Location = New System.Drawing.Point(8, 424)
        Me.pbClearScreen.Name = "pbClearScreen"
        Me.pbClearScreen.Size = New System.Drawing.Size(64, 64)
        Me.pbClearScreen.TabIndex = 7
        Me.pbClearScreen.Text = "Clear Screen"
        Me.pbClearScreen.ZControlId = 0
        '
        'lvDiagnosisUsed
        '
        Me.lvDiagnosisUsed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader4})
        Me.lvDiagnosisUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDiagnosisUsed.FullRowSelect = True
        Me.lvDiagnosisUsed.GridLines = True
        Me.lvDiagnosisUsed.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvDiagnosisUsed.HideSelection = False
        Me.lvDiagnosisUsed.Location = New System.Drawing.Point(459, 72)
        Me.lvDiagnosisUsed.MultiSelect = False
        Me.lvDiagnosisUsed.Name = "lvDiagnosisUsed"
        Me.lvDiagnosisUsed.Size = New System.Drawing.Size(507, 200)
        Me.lvDiagnosisUsed.TabIndex = 38
        Me.lvDiagnosisUsed.UseCompatibleStateImageBehavior = False
        Me.lvDiagnosisUsed.View = System.Windows.Forms.View.Details
        Me.lvDiagnosisUsed.ZAllowDelete = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 2
        Me.ColumnHeader5.Text = "id"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 0
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 93
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 1
        Me.ColumnHeader4.Text = "Description"
        Me.ColumnHeader4.Width = 384
        '
        'pbGetSnoMed
        '
        Me.pbGetSnoMed.Location = New System.Drawing.Point(518, 293)
        Me.pbGetSnoMed.Name = "pbGetSnoMed"
        Me.pbGetSnoMed.Size = New System.Drawing.Size(118, 23)
        Me.pbGetSnoMed.TabIndex = 93
        Me.pbGetSnoMed.Text = "Get SNOMED"
        Me.pbGetSnoMed.ZControlId = 0
        '
        'fgSnomedToUpdate
        '
        Me.fgSnomedToUpdate.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgSnomedToUpdate.ColumnInfo = resources.GetString("fgSnomedToUpdate.ColumnInfo")
        Me.fgSnomedToUpdate.ExtendLastCol = True
        Me.fgSnomedToUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgSnomedToUpdate.Location = New System.Drawing.Point(91, 322)
        Me.fgSnomedToUpdate.Name = "fgSnomedToUpdate"
        Me.fgSnomedToUpdate.Rows.Count = 1
        Me.fgSnomedToUpdate.Rows.DefaultSize = 25
        Me.fgSnomedToUpdate.Size = New System.Drawing.Size(875, 262)
        Me.fgSnomedToUpdate.StyleInfo = resources.GetString("fgSnomedToUpdate.StyleInfo")
        Me.fgSnomedToUpdate.TabIndex = 94
        '
        'cbWrapText
        '
        Me.cbWrapText.BackColor = System.Drawing.Color.Transparent
        Me.cbWrapText.Location = New System.Drawing.Point(864, 293)
        Me.cbWrapText.Name = "cbWrapText"
        Me.cbWrapText.Size = New System.Drawing.Size(76, 24)
        Me.cbWrapText.TabIndex = 95
        Me.cbWrapText.Text = "Wrap"
        Me.cbWrapText.UseVisualStyleBackColor = False
        Me.cbWrapText.ZCheckedColor = 0
        Me.cbWrapText.ZColumnName = ""
        Me.cbWrapText.ZControlId = 0
        Me.cbWrapText.ZDatabaseValue = Nothing
        Me.cbWrapText.ZIsKey = False
        Me.cbWrapText.ZSaveValue = Nothing
        Me.cbWrapText.ZTableName = Nothing
        '
        'MassMaintSnoMed
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(978, 584)
        Me.Controls.Add(Me.cbWrapText)
        Me.Controls.Add(Me.fgSnomedToUpdate)
        Me.Controls.Add(Me.pbGetSnoMed)
        Me.Controls.Add(Me.lvDiagnosisUsed)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.cbIncludeInactive)
        Me.Controls.Add(Me.lvVisits)
        Me.Controls.Add(Me.SwLabel6)
        Me.Controls.Add(Me.SwLabel5)
        Me.Controls.Add(Me.cmbCase)
        Me.Controls.Add(Me.lblCase)
        Me.Controls.Add(Me.SwLabel4)
        Me.Name = "MassMaintSnoMed"
        Me.Text = "Mass Maintenance - Complaints"
        Me.ZScreenId = 94
        Me.ZTableName = ""
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.lblCase, 0)
        Me.Controls.SetChildIndex(Me.cmbCase, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.SwLabel6, 0)
        Me.Controls.SetChildIndex(Me.lvVisits, 0)
        Me.Controls.SetChildIndex(Me.cbIncludeInactive, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.lvDiagnosisUsed, 0)
        Me.Controls.SetChildIndex(Me.pbGetSnoMed, 0)
        Me.Controls.SetChildIndex(Me.fgSnomedToUpdate, 0)
        Me.Controls.SetChildIndex(Me.cbWrapText, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgSnomedToUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
