<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientEducationMedline
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDescription As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientEducationId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel14 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbEducation As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbCase As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cbIncludeInactive As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbVisits As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblCase As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents fgAvailableCodes As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblInstructions As Melralin.Solutions.swWindowControls.swLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientEducationMedline))
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDescription = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatientEducationId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.cmbEducation = New Melralin.Solutions.swWindowControls.swComboBox
        Me.SwLabel14 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbCase = New Melralin.Solutions.swWindowControls.swComboBox
        Me.cbIncludeInactive = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbVisits = New Melralin.Solutions.swWindowControls.swComboBox
        Me.lblCase = New Melralin.Solutions.swWindowControls.swLabel
        Me.fgAvailableCodes = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblInstructions = New Melralin.Solutions.swWindowControls.swLabel
        Me.pnlViewType = New System.Windows.Forms.Panel
        Me.rbLabResults = New System.Windows.Forms.RadioButton
        Me.rbMedications = New System.Windows.Forms.RadioButton
        Me.rbDiagnosis = New System.Windows.Forms.RadioButton
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.fgActiveMedications = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.fgLabResults = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlViewType.SuspendLayout()
        CType(Me.fgActiveMedications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgLabResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 456)
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(88, 56)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(100, 32)
        Me.SwLabel1.TabIndex = 2
        Me.SwLabel1.Text = "Additional Note:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(200, 56)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(544, 48)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Z_Val_FieldReference = Nothing
        Me.txtDescription.Z_Val_MaskEdit = ""
        Me.txtDescription.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Simple_Text
        Me.txtDescription.Z_Val_Required = False
        Me.txtDescription.Z_Val_ShowErrorIcon = False
        Me.txtDescription.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDescription.Z_Val_ValidText = Nothing
        Me.txtDescription.ZColumnName = "description"
        Me.txtDescription.ZControlId = 0
        Me.txtDescription.ZDataType = Nothing
        Me.txtDescription.ZIsKey = False
        Me.txtDescription.ZNotesMiscKey = False
        Me.txtDescription.ZScreenPartId = 0
        Me.txtDescription.ZTableName = Nothing
        '
        'txtPatientEducationId
        '
        Me.txtPatientEducationId.Location = New System.Drawing.Point(488, 416)
        Me.txtPatientEducationId.MaxLength = 14
        Me.txtPatientEducationId.Name = "txtPatientEducationId"
        Me.txtPatientEducationId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientEducationId.TabIndex = 11
        Me.txtPatientEducationId.Visible = False
        Me.txtPatientEducationId.Z_Val_FieldReference = Nothing
        Me.txtPatientEducationId.Z_Val_MaskEdit = ""
        Me.txtPatientEducationId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Simple_Text
        Me.txtPatientEducationId.Z_Val_Required = False
        Me.txtPatientEducationId.Z_Val_ShowErrorIcon = False
        Me.txtPatientEducationId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatientEducationId.Z_Val_ValidText = Nothing
        Me.txtPatientEducationId.ZColumnName = "patient_education_id"
        Me.txtPatientEducationId.ZControlId = 0
        Me.txtPatientEducationId.ZDataType = "Number"
        Me.txtPatientEducationId.ZIsKey = True
        Me.txtPatientEducationId.ZNotesMiscKey = False
        Me.txtPatientEducationId.ZScreenPartId = 0
        Me.txtPatientEducationId.ZTableName = Nothing
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(416, 416)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientId.TabIndex = 17
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Simple_Text
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = "Number"
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'cmbEducation
        '
        Me.cmbEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEducation.Location = New System.Drawing.Point(200, 16)
        Me.cmbEducation.Name = "cmbEducation"
        Me.cmbEducation.Size = New System.Drawing.Size(544, 26)
        Me.cmbEducation.TabIndex = 1
        Me.cmbEducation.ZColumnName = "education_id"
        Me.cmbEducation.ZComboBoxId = 38
        Me.cmbEducation.ZControlId = 0
        Me.cmbEducation.ZDataType = "Number"
        Me.cmbEducation.ZIsKey = False
        Me.cmbEducation.ZTableName = Nothing
        '
        'SwLabel14
        '
        Me.SwLabel14.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel14.Location = New System.Drawing.Point(88, 16)
        Me.SwLabel14.Name = "SwLabel14"
        Me.SwLabel14.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel14.TabIndex = 0
        Me.SwLabel14.Text = "Education:"
        Me.SwLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel14.ZControlId = 0
        '
        'cmbCase
        '
        Me.cmbCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCase.Location = New System.Drawing.Point(200, 144)
        Me.cmbCase.Name = "cmbCase"
        Me.cmbCase.Size = New System.Drawing.Size(408, 26)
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
        Me.cbIncludeInactive.Location = New System.Drawing.Point(616, 144)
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
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(88, 176)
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
        Me.cmbVisits.Location = New System.Drawing.Point(200, 176)
        Me.cmbVisits.Name = "cmbVisits"
        Me.cmbVisits.Size = New System.Drawing.Size(408, 26)
        Me.cmbVisits.TabIndex = 9
        Me.cmbVisits.ZColumnName = Nothing
        Me.cmbVisits.ZComboBoxId = 0
        Me.cmbVisits.ZControlId = 0
        Me.cmbVisits.ZDataType = Nothing
        Me.cmbVisits.ZIsKey = False
        Me.cmbVisits.ZTableName = Nothing
        '
        'lblCase
        '
        Me.lblCase.BackColor = System.Drawing.Color.Transparent
        Me.lblCase.Location = New System.Drawing.Point(88, 144)
        Me.lblCase.Name = "lblCase"
        Me.lblCase.Size = New System.Drawing.Size(88, 23)
        Me.lblCase.TabIndex = 25
        Me.lblCase.Text = "Case:"
        Me.lblCase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCase.ZControlId = 0
        '
        'fgAvailableCodes
        '
        Me.fgAvailableCodes.AllowEditing = False
        Me.fgAvailableCodes.ColumnInfo = "2,0,0,0,0,115,Columns:0{Width:87;Caption:""Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:348;Caption:""Descri" & _
            "ption"";AllowEditing:False;Style:""DataType:System.String;TextAlign:LeftCenter;"";" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgAvailableCodes.ExtendLastCol = True
        Me.fgAvailableCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgAvailableCodes.Location = New System.Drawing.Point(200, 210)
        Me.fgAvailableCodes.Name = "fgAvailableCodes"
        Me.fgAvailableCodes.Rows.Count = 1
        Me.fgAvailableCodes.Rows.DefaultSize = 25
        Me.fgAvailableCodes.Size = New System.Drawing.Size(544, 216)
        Me.fgAvailableCodes.StyleInfo = resources.GetString("fgAvailableCodes.StyleInfo")
        Me.fgAvailableCodes.TabIndex = 31
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Location = New System.Drawing.Point(88, 200)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(88, 136)
        Me.lblInstructions.TabIndex = 32
        Me.lblInstructions.Text = "Select a diagnosis to find information on:"
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInstructions.ZControlId = 0
        '
        'pnlViewType
        '
        Me.pnlViewType.BackColor = System.Drawing.Color.Transparent
        Me.pnlViewType.Controls.Add(Me.rbLabResults)
        Me.pnlViewType.Controls.Add(Me.rbMedications)
        Me.pnlViewType.Controls.Add(Me.rbDiagnosis)
        Me.pnlViewType.Location = New System.Drawing.Point(198, 109)
        Me.pnlViewType.Name = "pnlViewType"
        Me.pnlViewType.Size = New System.Drawing.Size(544, 31)
        Me.pnlViewType.TabIndex = 33
        '
        'rbLabResults
        '
        Me.rbLabResults.AutoSize = True
        Me.rbLabResults.Location = New System.Drawing.Point(408, 6)
        Me.rbLabResults.Name = "rbLabResults"
        Me.rbLabResults.Size = New System.Drawing.Size(104, 22)
        Me.rbLabResults.TabIndex = 2
        Me.rbLabResults.TabStop = True
        Me.rbLabResults.Text = "Lab Results"
        Me.rbLabResults.UseVisualStyleBackColor = True
        '
        'rbMedications
        '
        Me.rbMedications.AutoSize = True
        Me.rbMedications.Location = New System.Drawing.Point(216, 6)
        Me.rbMedications.Name = "rbMedications"
        Me.rbMedications.Size = New System.Drawing.Size(106, 22)
        Me.rbMedications.TabIndex = 1
        Me.rbMedications.TabStop = True
        Me.rbMedications.Text = "Medications"
        Me.rbMedications.UseVisualStyleBackColor = True
        '
        'rbDiagnosis
        '
        Me.rbDiagnosis.AutoSize = True
        Me.rbDiagnosis.Location = New System.Drawing.Point(30, 6)
        Me.rbDiagnosis.Name = "rbDiagnosis"
        Me.rbDiagnosis.Size = New System.Drawing.Size(92, 22)
        Me.rbDiagnosis.TabIndex = 0
        Me.rbDiagnosis.TabStop = True
        Me.rbDiagnosis.Text = "Diagnosis"
        Me.rbDiagnosis.UseVisualStyleBackColor = True
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(88, 114)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(88, 24)
        Me.SwLabel2.TabIndex = 34
        Me.SwLabel2.Text = "Filter:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'fgActiveMedications
        '
        Me.fgActiveMedications.AllowEditing = False
        Me.fgActiveMedications.ColumnInfo = resources.GetString("fgActiveMedications.ColumnInfo")
        Me.fgActiveMedications.ExtendLastCol = True
        Me.fgActiveMedications.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgActiveMedications.Location = New System.Drawing.Point(200, 210)
        Me.fgActiveMedications.Name = "fgActiveMedications"
        Me.fgActiveMedications.Rows.Count = 1
        Me.fgActiveMedications.Rows.DefaultSize = 25
        Me.fgActiveMedications.Size = New System.Drawing.Size(544, 216)
        Me.fgActiveMedications.StyleInfo = resources.GetString("fgActiveMedications.StyleInfo")
        Me.fgActiveMedications.TabIndex = 35
        '
        'fgLabResults
        '
        Me.fgLabResults.AllowEditing = False
        Me.fgLabResults.ColumnInfo = resources.GetString("fgLabResults.ColumnInfo")
        Me.fgLabResults.ExtendLastCol = True
        Me.fgLabResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgLabResults.Location = New System.Drawing.Point(200, 210)
        Me.fgLabResults.Name = "fgLabResults"
        Me.fgLabResults.Rows.Count = 1
        Me.fgLabResults.Rows.DefaultSize = 25
        Me.fgLabResults.Size = New System.Drawing.Size(544, 216)
        Me.fgLabResults.StyleInfo = resources.GetString("fgLabResults.StyleInfo")
        Me.fgLabResults.TabIndex = 36
        '
        'PatientEducationMedline
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(754, 456)
        Me.Controls.Add(Me.fgLabResults)
        Me.Controls.Add(Me.fgActiveMedications)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.pnlViewType)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.fgAvailableCodes)
        Me.Controls.Add(Me.cmbEducation)
        Me.Controls.Add(Me.SwLabel14)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.txtPatientEducationId)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.SwLabel1)
        Me.Controls.Add(Me.cmbVisits)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.cbIncludeInactive)
        Me.Controls.Add(Me.cmbCase)
        Me.Controls.Add(Me.lblCase)
        Me.Name = "PatientEducationMedline"
        Me.Text = "Add Patient Education Medline Plus"
        Me.ZScreenId = 507
        Me.ZTableName = "patient_education"
        Me.Controls.SetChildIndex(Me.lblCase, 0)
        Me.Controls.SetChildIndex(Me.cmbCase, 0)
        Me.Controls.SetChildIndex(Me.cbIncludeInactive, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.cmbVisits, 0)
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.txtDescription, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.txtPatientEducationId, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.SwLabel14, 0)
        Me.Controls.SetChildIndex(Me.cmbEducation, 0)
        Me.Controls.SetChildIndex(Me.fgAvailableCodes, 0)
        Me.Controls.SetChildIndex(Me.lblInstructions, 0)
        Me.Controls.SetChildIndex(Me.pnlViewType, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.fgActiveMedications, 0)
        Me.Controls.SetChildIndex(Me.fgLabResults, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlViewType.ResumeLayout(False)
        Me.pnlViewType.PerformLayout()
        CType(Me.fgActiveMedications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgLabResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlViewType As System.Windows.Forms.Panel
    Friend WithEvents rbLabResults As System.Windows.Forms.RadioButton
    Friend WithEvents rbMedications As System.Windows.Forms.RadioButton
    Friend WithEvents rbDiagnosis As System.Windows.Forms.RadioButton
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents fgActiveMedications As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgLabResults As C1.Win.C1FlexGrid.C1FlexGrid
End Class
