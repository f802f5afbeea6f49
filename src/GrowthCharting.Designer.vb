<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GrowthCharting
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lvVisits = New Melralin.Solutions.swWindowControls.swListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.lblCase = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbCase = New Melralin.Solutions.swWindowControls.swComboBox
        Me.cbIncludeInactive = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.pbDisplay = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.rbStature = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.rbBMI = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pbClearSelected = New Melralin.Solutions.swWindowControls.swButton
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swButtonClose
        '
        Me.swButtonClose.Name = "swButtonClose"
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbDisplay)
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(80, 584)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbDisplay, 0)
        '
        'lvVisits
        '
        Me.lvVisits.CheckBoxes = True
        Me.lvVisits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader6})
        Me.lvVisits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVisits.FullRowSelect = True
        Me.lvVisits.GridLines = True
        Me.lvVisits.HideSelection = False
        Me.lvVisits.Location = New System.Drawing.Point(104, 160)
        Me.lvVisits.MultiSelect = False
        Me.lvVisits.Name = "lvVisits"
        Me.lvVisits.Size = New System.Drawing.Size(464, 312)
        Me.lvVisits.Sorting = System.Windows.Forms.SortOrder.None
        Me.lvVisits.TabIndex = 10
        Me.lvVisits.View = System.Windows.Forms.View.Details
        lvVisits.ZAllowDelete = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date"
        Me.ColumnHeader5.Width = 113
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 291
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "height"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "bmi"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "weight"
        Me.ColumnHeader6.Width = 0
        '
        'lblCase
        '
        Me.lblCase.BackColor = System.Drawing.Color.Transparent
        Me.lblCase.Location = New System.Drawing.Point(104, 16)
        Me.lblCase.Name = "lblCase"
        Me.lblCase.Size = New System.Drawing.Size(88, 23)
        Me.lblCase.TabIndex = 25
        Me.lblCase.Text = "Case:"
        Me.lblCase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCase
        '
        Me.cmbCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCase.Location = New System.Drawing.Point(104, 48)
        Me.cmbCase.Name = "cmbCase"
        Me.cmbCase.Size = New System.Drawing.Size(464, 26)
        Me.cmbCase.TabIndex = 26
        cmbCase.ZColumnName = ""
        cmbCase.ZComboBoxId = 17
        cmbCase.ZControlId = 0
        cmbCase.ZDataType = ""
        cmbCase.ZIsKey = False
        cmbCase.ZTableName = Nothing
        '
        'cbIncludeInactive
        '
        Me.cbIncludeInactive.BackColor = System.Drawing.Color.Transparent
        Me.cbIncludeInactive.Location = New System.Drawing.Point(424, 16)
        Me.cbIncludeInactive.Name = "cbIncludeInactive"
        Me.cbIncludeInactive.Size = New System.Drawing.Size(136, 24)
        Me.cbIncludeInactive.TabIndex = 27
        Me.cbIncludeInactive.Text = "Include InActive"
        cbIncludeInactive.ZCheckedColor = 0
        cbIncludeInactive.ZColumnName = ""
        cbIncludeInactive.ZControlId = 0
        cbIncludeInactive.ZDatabaseValue = Nothing
        cbIncludeInactive.ZIsKey = False
        cbIncludeInactive.ZSaveValue = "Y"
        cbIncludeInactive.ZTableName = Nothing
        '
        'pbDisplay
        '
        Me.pbDisplay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbDisplay.Location = New System.Drawing.Point(8, 144)
        Me.pbDisplay.Name = "pbDisplay"
        Me.pbDisplay.TabIndex = 5
        Me.pbDisplay.Text = "Display Chart"
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(104, 136)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(264, 16)
        Me.SwLabel6.TabIndex = 29
        Me.SwLabel6.Text = "Select Visits to use in Growth Chart"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbStature
        '
        Me.rbStature.BackColor = System.Drawing.Color.Transparent
        Me.rbStature.Location = New System.Drawing.Point(328, 88)
        Me.rbStature.Name = "rbStature"
        Me.rbStature.Size = New System.Drawing.Size(128, 23)
        Me.rbStature.TabIndex = 34
        Me.rbStature.Text = "Stature for age"
        rbStature.ZCheckedColor = 0
        rbStature.ZColumnName = ""
        rbStature.ZControlId = 0
        rbStature.ZDatabaseValue = "Male"
        rbStature.ZFamily = 0
        rbStature.ZIsKey = False
        rbStature.ZSaveValue = ""
        rbStature.ZTableName = Nothing
        '
        'rbBMI
        '
        Me.rbBMI.BackColor = System.Drawing.Color.Transparent
        Me.rbBMI.Location = New System.Drawing.Point(208, 88)
        Me.rbBMI.Name = "rbBMI"
        Me.rbBMI.Size = New System.Drawing.Size(112, 23)
        Me.rbBMI.TabIndex = 33
        Me.rbBMI.Text = "BMI for Age"
        rbBMI.ZCheckedColor = 0
        rbBMI.ZColumnName = ""
        rbBMI.ZControlId = 0
        rbBMI.ZDatabaseValue = ""
        rbBMI.ZFamily = 1
        rbBMI.ZIsKey = False
        rbBMI.ZSaveValue = ""
        rbBMI.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(104, 88)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel1.TabIndex = 35
        Me.SwLabel1.Text = "Chart Type:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbClearSelected
        '
        Me.pbClearSelected.Location = New System.Drawing.Point(448, 128)
        Me.pbClearSelected.Name = "pbClearSelected"
        Me.pbClearSelected.Size = New System.Drawing.Size(120, 32)
        Me.pbClearSelected.TabIndex = 196
        Me.pbClearSelected.Text = "Clear Selected"
        '
        'GrowthCharting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(594, 584)
        Me.Controls.Add(Me.pbClearSelected)
        Me.Controls.Add(Me.SwLabel1)
        Me.Controls.Add(Me.rbStature)
        Me.Controls.Add(Me.rbBMI)
        Me.Controls.Add(Me.SwLabel6)
        Me.Controls.Add(Me.lvVisits)
        Me.Controls.Add(Me.lblCase)
        Me.Controls.Add(Me.cmbCase)
        Me.Controls.Add(Me.cbIncludeInactive)
        Me.Name = "GrowthCharting"
        Me.Text = "Mass Maintenance - Diagnosis"
        Me.ZScreenId = 94
        Me.ZTableName = ""
        Me.Controls.SetChildIndex(Me.cbIncludeInactive, 0)
        Me.Controls.SetChildIndex(Me.cmbCase, 0)
        Me.Controls.SetChildIndex(Me.lblCase, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.lvVisits, 0)
        Me.Controls.SetChildIndex(Me.SwLabel6, 0)
        Me.Controls.SetChildIndex(Me.rbBMI, 0)
        Me.Controls.SetChildIndex(Me.rbStature, 0)
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.pbClearSelected, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCase As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbCase As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cbIncludeInactive As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents lvVisits As Melralin.Solutions.swWindowControls.swListView
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents pbDisplay As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents rbStature As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbBMI As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbClearSelected As Melralin.Solutions.swWindowControls.swButton
End Class
