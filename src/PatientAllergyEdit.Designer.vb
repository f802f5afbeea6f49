Partial Class PatientAllergyEdit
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDate As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtStatus As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents dtpAllergyDateEntry As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbReaction As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtMedication As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtMedicationAllergyId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwDateTimePicker1 As Melralin.Solutions.swWindowControls.swDateTimePicker
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.txtMedication = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.dtpAllergyDateEntry = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.cmbReaction = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.txtMedicationAllergyId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwDateTimePicker1 = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swButtonClose
        '
        Me.swButtonClose.Name = "swButtonClose"
        Me.swButtonClose.TabIndex = 9
        '
        'pnlStandard
        '
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(80, 184)
        Me.pnlStandard.TabIndex = 6
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(88, 80)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.TabIndex = 5
        Me.SwLabel1.Text = "Date: "
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(88, 48)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel2.TabIndex = 3
        Me.SwLabel2.Text = "Reaction:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(88, 16)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.TabIndex = 1
        Me.SwLabel3.Text = "Medication:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(88, 112)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.TabIndex = 7
        Me.SwLabel4.Text = "Status:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMedication
        '
        Me.txtMedication.Location = New System.Drawing.Point(200, 16)
        Me.txtMedication.MaxLength = 100
        Me.txtMedication.Name = "txtMedication"
        Me.txtMedication.Size = New System.Drawing.Size(424, 24)
        Me.txtMedication.TabIndex = 2
        Me.txtMedication.Text = ""
        Me.txtMedication.Z_Val_FieldReference = Nothing
        Me.txtMedication.Z_Val_MaskEdit = ""
        Me.txtMedication.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NONE
        Me.txtMedication.Z_Val_Required = False
        Me.txtMedication.Z_Val_ShowErrorIcon = False
        Me.txtMedication.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LOCALVALIDATION
        Me.txtMedication.Z_Val_ValidText = Nothing
        Me.txtMedication.ZColumnName = "medication"
        Me.txtMedication.ZControlId = 0
        Me.txtMedication.ZDataType = ""
        Me.txtMedication.ZIsKey = False
        Me.txtMedication.ZNotesMiscKey = False
        Me.txtMedication.ZScreenPartId = 0
        Me.txtMedication.ZTableName = Nothing
        '
        'dtpAllergyDateEntry
        '
        Me.dtpAllergyDateEntry.Checked = False
        Me.dtpAllergyDateEntry.CustomFormat = ""
        Me.dtpAllergyDateEntry.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAllergyDateEntry.Location = New System.Drawing.Point(200, 80)
        Me.dtpAllergyDateEntry.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpAllergyDateEntry.Name = "dtpAllergyDateEntry"
        Me.dtpAllergyDateEntry.ShowCheckBox = True
        Me.dtpAllergyDateEntry.Size = New System.Drawing.Size(320, 24)
        Me.dtpAllergyDateEntry.TabIndex = 6
        Me.dtpAllergyDateEntry.ZColumnName = "effective_dt"
        Me.dtpAllergyDateEntry.ZControlId = 0
        Me.dtpAllergyDateEntry.ZIsKey = False
        Me.dtpAllergyDateEntry.ZTableName = Nothing
        '
        'cmbReaction
        '
        Me.cmbReaction.AllowDrop = True
        Me.cmbReaction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReaction.Location = New System.Drawing.Point(200, 48)
        Me.cmbReaction.MaxLength = 200
        Me.cmbReaction.Name = "cmbReaction"
        Me.cmbReaction.Size = New System.Drawing.Size(424, 26)
        Me.cmbReaction.TabIndex = 4
        Me.cmbReaction.ZColumnName = "reaction"
        Me.cmbReaction.ZComboBoxId = 31
        Me.cmbReaction.ZControlId = 0
        Me.cmbReaction.ZDataType = "String"
        Me.cmbReaction.ZIsKey = False
        Me.cmbReaction.ZTableName = Nothing
        '
        'cmbStatus
        '
        Me.cmbStatus.AllowDrop = True
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.cmbStatus.Location = New System.Drawing.Point(200, 112)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(176, 26)
        Me.cmbStatus.TabIndex = 8
        Me.cmbStatus.ZColumnName = "status"
        Me.cmbStatus.ZComboBoxId = -11
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = Nothing
        '
        'txtMedicationAllergyId
        '
        Me.txtMedicationAllergyId.Location = New System.Drawing.Point(456, 0)
        Me.txtMedicationAllergyId.MaxLength = 14
        Me.txtMedicationAllergyId.Name = "txtMedicationAllergyId"
        Me.txtMedicationAllergyId.Size = New System.Drawing.Size(112, 24)
        Me.txtMedicationAllergyId.TabIndex = 16
        Me.txtMedicationAllergyId.Text = ""
        Me.txtMedicationAllergyId.Visible = False
        Me.txtMedicationAllergyId.Z_Val_FieldReference = Nothing
        Me.txtMedicationAllergyId.Z_Val_MaskEdit = ""
        Me.txtMedicationAllergyId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NONE
        Me.txtMedicationAllergyId.Z_Val_Required = False
        Me.txtMedicationAllergyId.Z_Val_ShowErrorIcon = False
        Me.txtMedicationAllergyId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LOCALVALIDATION
        Me.txtMedicationAllergyId.Z_Val_ValidText = Nothing
        Me.txtMedicationAllergyId.ZColumnName = "medication_allergy_id"
        Me.txtMedicationAllergyId.ZControlId = 0
        Me.txtMedicationAllergyId.ZDataType = "Number"
        Me.txtMedicationAllergyId.ZIsKey = True
        Me.txtMedicationAllergyId.ZNotesMiscKey = False
        Me.txtMedicationAllergyId.ZScreenPartId = 0
        Me.txtMedicationAllergyId.ZTableName = Nothing
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(328, 0)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(112, 24)
        Me.txtPatientId.TabIndex = 17
        Me.txtPatientId.Text = ""
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NONE
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LOCALVALIDATION
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = "Number"
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(88, 144)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(112, 23)
        Me.SwLabel5.TabIndex = 19
        Me.SwLabel5.Text = "InActive as of: "
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwDateTimePicker1
        '
        Me.SwDateTimePicker1.Checked = False
        Me.SwDateTimePicker1.CustomFormat = ""
        Me.SwDateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SwDateTimePicker1.Location = New System.Drawing.Point(200, 144)
        Me.SwDateTimePicker1.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.SwDateTimePicker1.Name = "SwDateTimePicker1"
        Me.SwDateTimePicker1.ShowCheckBox = True
        Me.SwDateTimePicker1.Size = New System.Drawing.Size(320, 24)
        Me.SwDateTimePicker1.TabIndex = 34
        Me.SwDateTimePicker1.ZColumnName = "closed_dt"
        Me.SwDateTimePicker1.ZControlId = 0
        Me.SwDateTimePicker1.ZIsKey = False
        Me.SwDateTimePicker1.ZTableName = Nothing
        '
        'PatientAllergyEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(634, 184)
        Me.Controls.Add(Me.SwDateTimePicker1)
        Me.Controls.Add(Me.SwLabel5)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.txtMedicationAllergyId)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.cmbReaction)
        Me.Controls.Add(Me.dtpAllergyDateEntry)
        Me.Controls.Add(Me.txtMedication)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.SwLabel1)
        Me.Name = "PatientAllergyEdit"
        Me.Text = "Patient Allergy Edit"
        Me.ZScreenId = 503
        Me.ZTableName = "patient_medication_allergy"
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.txtMedication, 0)
        Me.Controls.SetChildIndex(Me.dtpAllergyDateEntry, 0)
        Me.Controls.SetChildIndex(Me.cmbReaction, 0)
        Me.Controls.SetChildIndex(Me.cmbStatus, 0)
        Me.Controls.SetChildIndex(Me.txtMedicationAllergyId, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.SwDateTimePicker1, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
