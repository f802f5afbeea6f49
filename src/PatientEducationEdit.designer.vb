<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientEducationEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDescription As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientEducationId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lbEducation As System.Windows.Forms.ListBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cbMedications As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbDiagnosis As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbLaboratory As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents txtEducationId As Melralin.Solutions.swWindowControls.swTextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDescription = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatientEducationId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtEducationId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.lbEducation = New System.Windows.Forms.ListBox
        Me.cbMedications = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cbDiagnosis = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbLaboratory = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 380)
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(88, 320)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(100, 32)
        Me.SwLabel1.TabIndex = 2
        Me.SwLabel1.Text = "Additional Note:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(200, 320)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(496, 48)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Z_Val_FieldReference = Nothing
        Me.txtDescription.Z_Val_MaskEdit = ""
        Me.txtDescription.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoRestrictions
        Me.txtDescription.Z_Val_Required = False
        Me.txtDescription.Z_Val_ShowErrorIcon = False
        Me.txtDescription.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.Ignore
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
        Me.txtPatientEducationId.Location = New System.Drawing.Point(560, 288)
        Me.txtPatientEducationId.MaxLength = 14
        Me.txtPatientEducationId.Name = "txtPatientEducationId"
        Me.txtPatientEducationId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientEducationId.TabIndex = 11
        Me.txtPatientEducationId.Visible = False
        Me.txtPatientEducationId.Z_Val_FieldReference = Nothing
        Me.txtPatientEducationId.Z_Val_MaskEdit = ""
        Me.txtPatientEducationId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoRestrictions
        Me.txtPatientEducationId.Z_Val_Required = False
        Me.txtPatientEducationId.Z_Val_ShowErrorIcon = False
        Me.txtPatientEducationId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.Ignore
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
        Me.txtPatientId.Location = New System.Drawing.Point(488, 288)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientId.TabIndex = 17
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoRestrictions
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.Ignore
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = "Number"
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'txtEducationId
        '
        Me.txtEducationId.Location = New System.Drawing.Point(640, 288)
        Me.txtEducationId.MaxLength = 14
        Me.txtEducationId.Name = "txtEducationId"
        Me.txtEducationId.Size = New System.Drawing.Size(59, 24)
        Me.txtEducationId.TabIndex = 18
        Me.txtEducationId.Visible = False
        Me.txtEducationId.Z_Val_FieldReference = Nothing
        Me.txtEducationId.Z_Val_MaskEdit = ""
        Me.txtEducationId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoRestrictions
        Me.txtEducationId.Z_Val_Required = False
        Me.txtEducationId.Z_Val_ShowErrorIcon = False
        Me.txtEducationId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.Ignore
        Me.txtEducationId.Z_Val_ValidText = Nothing
        Me.txtEducationId.ZColumnName = "education_id"
        Me.txtEducationId.ZControlId = 0
        Me.txtEducationId.ZDataType = "Number"
        Me.txtEducationId.ZIsKey = True
        Me.txtEducationId.ZNotesMiscKey = False
        Me.txtEducationId.ZScreenPartId = 0
        Me.txtEducationId.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(88, 40)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(100, 32)
        Me.SwLabel2.TabIndex = 19
        Me.SwLabel2.Text = "Education:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'lbEducation
        '
        Me.lbEducation.ItemHeight = 18
        Me.lbEducation.Location = New System.Drawing.Point(200, 40)
        Me.lbEducation.Name = "lbEducation"
        Me.lbEducation.Size = New System.Drawing.Size(496, 256)
        Me.lbEducation.TabIndex = 20
        '
        'cbMedications
        '
        Me.cbMedications.BackColor = System.Drawing.Color.Transparent
        Me.cbMedications.Location = New System.Drawing.Point(360, 8)
        Me.cbMedications.Name = "cbMedications"
        Me.cbMedications.Size = New System.Drawing.Size(128, 24)
        Me.cbMedications.TabIndex = 21
        Me.cbMedications.Text = "Medications"
        Me.cbMedications.UseVisualStyleBackColor = False
        Me.cbMedications.ZCheckedColor = 0
        Me.cbMedications.ZColumnName = ""
        Me.cbMedications.ZControlId = 0
        Me.cbMedications.ZDatabaseValue = Nothing
        Me.cbMedications.ZIsKey = False
        Me.cbMedications.ZSaveValue = "Y"
        Me.cbMedications.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(88, 8)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(100, 32)
        Me.SwLabel3.TabIndex = 22
        Me.SwLabel3.Text = "Filters:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'cbDiagnosis
        '
        Me.cbDiagnosis.BackColor = System.Drawing.Color.Transparent
        Me.cbDiagnosis.Location = New System.Drawing.Point(208, 8)
        Me.cbDiagnosis.Name = "cbDiagnosis"
        Me.cbDiagnosis.Size = New System.Drawing.Size(112, 24)
        Me.cbDiagnosis.TabIndex = 23
        Me.cbDiagnosis.Text = "Diagnosis"
        Me.cbDiagnosis.UseVisualStyleBackColor = False
        Me.cbDiagnosis.ZCheckedColor = 0
        Me.cbDiagnosis.ZColumnName = ""
        Me.cbDiagnosis.ZControlId = 0
        Me.cbDiagnosis.ZDatabaseValue = Nothing
        Me.cbDiagnosis.ZIsKey = False
        Me.cbDiagnosis.ZSaveValue = "Y"
        Me.cbDiagnosis.ZTableName = Nothing
        '
        'cbLaboratory
        '
        Me.cbLaboratory.BackColor = System.Drawing.Color.Transparent
        Me.cbLaboratory.Location = New System.Drawing.Point(512, 8)
        Me.cbLaboratory.Name = "cbLaboratory"
        Me.cbLaboratory.Size = New System.Drawing.Size(112, 24)
        Me.cbLaboratory.TabIndex = 25
        Me.cbLaboratory.Text = "Laboratory"
        Me.cbLaboratory.UseVisualStyleBackColor = False
        Me.cbLaboratory.ZCheckedColor = 0
        Me.cbLaboratory.ZColumnName = ""
        Me.cbLaboratory.ZControlId = 0
        Me.cbLaboratory.ZDatabaseValue = Nothing
        Me.cbLaboratory.ZIsKey = False
        Me.cbLaboratory.ZSaveValue = "Y"
        Me.cbLaboratory.ZTableName = Nothing
        '
        'PatientEducationEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(706, 380)
        Me.Controls.Add(Me.cbLaboratory)
        Me.Controls.Add(Me.cbDiagnosis)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.cbMedications)
        Me.Controls.Add(Me.lbEducation)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.txtEducationId)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.txtPatientEducationId)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.SwLabel1)
        Me.Name = "PatientEducationEdit"
        Me.Text = "Add Patient Education"
        Me.ZScreenId = 507
        Me.ZTableName = "patient_education"
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.txtDescription, 0)
        Me.Controls.SetChildIndex(Me.txtPatientEducationId, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.txtEducationId, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.lbEducation, 0)
        Me.Controls.SetChildIndex(Me.cbMedications, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.cbDiagnosis, 0)
        Me.Controls.SetChildIndex(Me.cbLaboratory, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
