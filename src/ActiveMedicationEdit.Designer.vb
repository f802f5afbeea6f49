<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActiveMedicationEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDate As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtStatus As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabelRxNormcode As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtRxcui As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtGenericName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabelStatus As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtRoute As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtForm As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtDose As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel7 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtMedId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents dtpEffectiveDt As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents cmbMedication As System.Windows.Forms.ComboBox
    Friend WithEvents txtMedication As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtFrequency As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtIndex As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtChooseVariation As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents fgMedOption As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents labCloseDt As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents dtpStopDate As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents SwGroupBox3 As Melralin.Solutions.swWindowControls.swGroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '--------------------------------------------------------------
        ' Variables
        '--------------------------------------------------------------
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabelRxNormcode = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtRxcui = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtGenericName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabelStatus = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox
        Me.txtFrequency = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtRoute = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtForm = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtDose = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtMedId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.dtpEffectiveDt = New Melralin.Solutions.swWindowControls.swDateTimePicker
        Me.cmbMedication = New System.Windows.Forms.ComboBox
        Me.txtMedication = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtIndex = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtChooseVariation = New Melralin.Solutions.swWindowControls.swLabel
        Me.fgMedOption = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.labCloseDt = New Melralin.Solutions.swWindowControls.swLabel
        Me.dtpStopDate = New Melralin.Solutions.swWindowControls.swDateTimePicker
        Me.SwGroupBox3 = New Melralin.Solutions.swWindowControls.swGroupBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMedOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SwGroupBox3.SuspendLayout()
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
        Me.pnlStandard.Size = New System.Drawing.Size(80, 504)
        Me.pnlStandard.TabIndex = 6
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(88, 0)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.TabIndex = 1
        Me.SwLabel3.Text = "Medication:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabelRxNormcode
        '
        Me.SwLabelRxNormcode.BackColor = System.Drawing.Color.Transparent
        Me.SwLabelRxNormcode.Location = New System.Drawing.Point(8, 264)
        Me.SwLabelRxNormcode.Name = "SwLabelRxNormcode"
        Me.SwLabelRxNormcode.Size = New System.Drawing.Size(128, 23)
        Me.SwLabelRxNormcode.TabIndex = 56
        Me.SwLabelRxNormcode.Text = "RxNorm Code:"
        Me.SwLabelRxNormcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRxcui
        '
        Me.txtRxcui.Location = New System.Drawing.Point(144, 264)
        Me.txtRxcui.MaxLength = 8
        Me.txtRxcui.Name = "txtRxcui"
        Me.txtRxcui.Size = New System.Drawing.Size(160, 24)
        Me.txtRxcui.TabIndex = 7
        Me.txtRxcui.Text = ""
        Me.txtRxcui.Z_Val_FieldReference = Nothing
        Me.txtRxcui.Z_Val_MaskEdit = ""
        Me.txtRxcui.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtRxcui.Z_Val_Required = False
        Me.txtRxcui.Z_Val_ShowErrorIcon = False
        Me.txtRxcui.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtRxcui.Z_Val_ValidText = Nothing
        Me.txtRxcui.ZColumnName = "rxcui"
        Me.txtRxcui.ZControlId = 0
        Me.txtRxcui.ZDataType = Nothing
        Me.txtRxcui.ZIsKey = False
        Me.txtRxcui.ZNotesMiscKey = False
        Me.txtRxcui.ZScreenPartId = 0
        Me.txtRxcui.ZTableName = ""
        '
        'txtGenericName
        '
        Me.txtGenericName.Location = New System.Drawing.Point(144, 296)
        Me.txtGenericName.MaxLength = 200
        Me.txtGenericName.Name = "txtGenericName"
        Me.txtGenericName.Size = New System.Drawing.Size(264, 24)
        Me.txtGenericName.TabIndex = 8
        Me.txtGenericName.Text = ""
        Me.txtGenericName.Z_Val_FieldReference = Nothing
        Me.txtGenericName.Z_Val_MaskEdit = ""
        Me.txtGenericName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtGenericName.Z_Val_Required = False
        Me.txtGenericName.Z_Val_ShowErrorIcon = False
        Me.txtGenericName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtGenericName.Z_Val_ValidText = Nothing
        Me.txtGenericName.ZColumnName = "generic_name"
        Me.txtGenericName.ZControlId = 0
        Me.txtGenericName.ZDataType = Nothing
        Me.txtGenericName.ZIsKey = False
        Me.txtGenericName.ZNotesMiscKey = False
        Me.txtGenericName.ZScreenPartId = 0
        Me.txtGenericName.ZTableName = ""
        '
        'SwLabelStatus
        '
        Me.SwLabelStatus.BackColor = System.Drawing.Color.Transparent
        Me.SwLabelStatus.Location = New System.Drawing.Point(8, 152)
        Me.SwLabelStatus.Name = "SwLabelStatus"
        Me.SwLabelStatus.Size = New System.Drawing.Size(128, 23)
        Me.SwLabelStatus.TabIndex = 53
        Me.SwLabelStatus.Text = "Status:"
        Me.SwLabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.AllowDrop = True
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.cmbStatus.Location = New System.Drawing.Point(144, 152)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(160, 26)
        Me.cmbStatus.TabIndex = 5
        Me.cmbStatus.ZColumnName = "status"
        Me.cmbStatus.ZComboBoxId = -11
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = ""
        '
        'txtFrequency
        '
        Me.txtFrequency.Location = New System.Drawing.Point(144, 120)
        Me.txtFrequency.MaxLength = 200
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.Size = New System.Drawing.Size(160, 24)
        Me.txtFrequency.TabIndex = 4
        Me.txtFrequency.Text = ""
        Me.txtFrequency.Z_Val_FieldReference = Nothing
        Me.txtFrequency.Z_Val_MaskEdit = ""
        Me.txtFrequency.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtFrequency.Z_Val_Required = False
        Me.txtFrequency.Z_Val_ShowErrorIcon = False
        Me.txtFrequency.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFrequency.Z_Val_ValidText = Nothing
        Me.txtFrequency.ZColumnName = "frequency"
        Me.txtFrequency.ZControlId = 0
        Me.txtFrequency.ZDataType = Nothing
        Me.txtFrequency.ZIsKey = False
        Me.txtFrequency.ZNotesMiscKey = False
        Me.txtFrequency.ZScreenPartId = 0
        Me.txtFrequency.ZTableName = ""
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(8, 120)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel6.TabIndex = 50
        Me.SwLabel6.Text = "Frequency:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRoute
        '
        Me.txtRoute.Location = New System.Drawing.Point(144, 88)
        Me.txtRoute.MaxLength = 50
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(160, 24)
        Me.txtRoute.TabIndex = 3
        Me.txtRoute.Text = ""
        Me.txtRoute.Z_Val_FieldReference = Nothing
        Me.txtRoute.Z_Val_MaskEdit = ""
        Me.txtRoute.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtRoute.Z_Val_Required = False
        Me.txtRoute.Z_Val_ShowErrorIcon = False
        Me.txtRoute.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtRoute.Z_Val_ValidText = Nothing
        Me.txtRoute.ZColumnName = "route"
        Me.txtRoute.ZControlId = 0
        Me.txtRoute.ZDataType = Nothing
        Me.txtRoute.ZIsKey = False
        Me.txtRoute.ZNotesMiscKey = False
        Me.txtRoute.ZScreenPartId = 0
        Me.txtRoute.ZTableName = ""
        '
        'txtForm
        '
        Me.txtForm.Location = New System.Drawing.Point(144, 56)
        Me.txtForm.MaxLength = 25
        Me.txtForm.Name = "txtForm"
        Me.txtForm.Size = New System.Drawing.Size(160, 24)
        Me.txtForm.TabIndex = 2
        Me.txtForm.Text = ""
        Me.txtForm.Z_Val_FieldReference = Nothing
        Me.txtForm.Z_Val_MaskEdit = ""
        Me.txtForm.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtForm.Z_Val_Required = False
        Me.txtForm.Z_Val_ShowErrorIcon = False
        Me.txtForm.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtForm.Z_Val_ValidText = Nothing
        Me.txtForm.ZColumnName = "form"
        Me.txtForm.ZControlId = 0
        Me.txtForm.ZDataType = Nothing
        Me.txtForm.ZIsKey = False
        Me.txtForm.ZNotesMiscKey = False
        Me.txtForm.ZScreenPartId = 0
        Me.txtForm.ZTableName = ""
        '
        'txtDose
        '
        Me.txtDose.Location = New System.Drawing.Point(144, 24)
        Me.txtDose.MaxLength = 25
        Me.txtDose.Name = "txtDose"
        Me.txtDose.Size = New System.Drawing.Size(160, 24)
        Me.txtDose.TabIndex = 1
        Me.txtDose.Text = ""
        Me.txtDose.Z_Val_FieldReference = Nothing
        Me.txtDose.Z_Val_MaskEdit = ""
        Me.txtDose.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDose.Z_Val_Required = False
        Me.txtDose.Z_Val_ShowErrorIcon = False
        Me.txtDose.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDose.Z_Val_ValidText = Nothing
        Me.txtDose.ZColumnName = "dose"
        Me.txtDose.ZControlId = 0
        Me.txtDose.ZDataType = Nothing
        Me.txtDose.ZIsKey = False
        Me.txtDose.ZNotesMiscKey = False
        Me.txtDose.ZScreenPartId = 0
        Me.txtDose.ZTableName = ""
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(8, 88)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(72, 23)
        Me.SwLabel5.TabIndex = 46
        Me.SwLabel5.Text = "Route:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(8, 56)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel4.TabIndex = 45
        Me.SwLabel4.Text = "Form:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(8, 24)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(72, 23)
        Me.SwLabel2.TabIndex = 44
        Me.SwLabel2.Text = "Dose:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Location = New System.Drawing.Point(8, 296)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(144, 23)
        Me.SwLabel7.TabIndex = 57
        Me.SwLabel7.Text = "Full Generic Name:"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(696, 408)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(112, 24)
        Me.txtPatientId.TabIndex = 58
        Me.txtPatientId.Text = ""
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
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
        'txtMedId
        '
        Me.txtMedId.Location = New System.Drawing.Point(632, 408)
        Me.txtMedId.MaxLength = 14
        Me.txtMedId.Name = "txtMedId"
        Me.txtMedId.Size = New System.Drawing.Size(112, 24)
        Me.txtMedId.TabIndex = 59
        Me.txtMedId.Text = ""
        Me.txtMedId.Visible = False
        Me.txtMedId.Z_Val_FieldReference = Nothing
        Me.txtMedId.Z_Val_MaskEdit = ""
        Me.txtMedId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtMedId.Z_Val_Required = False
        Me.txtMedId.Z_Val_ShowErrorIcon = False
        Me.txtMedId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtMedId.Z_Val_ValidText = Nothing
        Me.txtMedId.ZColumnName = "medications_id"
        Me.txtMedId.ZControlId = 0
        Me.txtMedId.ZDataType = "Number"
        Me.txtMedId.ZIsKey = True
        Me.txtMedId.ZNotesMiscKey = False
        Me.txtMedId.ZScreenPartId = 0
        Me.txtMedId.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(8, 192)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel1.TabIndex = 62
        Me.SwLabel1.Text = "Date Started:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpEffectiveDt
        '
        Me.dtpEffectiveDt.Checked = False
        Me.dtpEffectiveDt.CustomFormat = ""
        Me.dtpEffectiveDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEffectiveDt.Location = New System.Drawing.Point(144, 192)
        Me.dtpEffectiveDt.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpEffectiveDt.Name = "dtpEffectiveDt"
        Me.dtpEffectiveDt.ShowCheckBox = True
        Me.dtpEffectiveDt.Size = New System.Drawing.Size(264, 24)
        Me.dtpEffectiveDt.TabIndex = 6
        Me.dtpEffectiveDt.ZColumnName = "effective_dt"
        Me.dtpEffectiveDt.ZControlId = 0
        Me.dtpEffectiveDt.ZIsKey = False
        Me.dtpEffectiveDt.ZTableName = Nothing
        '
        'cmbMedication
        '
        Me.cmbMedication.AllowDrop = True
        Me.cmbMedication.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMedication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbMedication.Location = New System.Drawing.Point(88, 24)
        Me.cmbMedication.MaxLength = 100
        Me.cmbMedication.Name = "cmbMedication"
        Me.cmbMedication.Size = New System.Drawing.Size(464, 320)
        Me.cmbMedication.TabIndex = 0
        '
        'txtMedication
        '
        Me.txtMedication.Location = New System.Drawing.Point(608, 416)
        Me.txtMedication.MaxLength = 100
        Me.txtMedication.Name = "txtMedication"
        Me.txtMedication.Size = New System.Drawing.Size(352, 24)
        Me.txtMedication.TabIndex = 66
        Me.txtMedication.Text = ""
        Me.txtMedication.Visible = False
        Me.txtMedication.Z_Val_FieldReference = Nothing
        Me.txtMedication.Z_Val_MaskEdit = ""
        Me.txtMedication.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtMedication.Z_Val_Required = False
        Me.txtMedication.Z_Val_ShowErrorIcon = False
        Me.txtMedication.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtMedication.Z_Val_ValidText = Nothing
        Me.txtMedication.ZColumnName = "medication"
        Me.txtMedication.ZControlId = 0
        Me.txtMedication.ZDataType = ""
        Me.txtMedication.ZIsKey = False
        Me.txtMedication.ZNotesMiscKey = False
        Me.txtMedication.ZScreenPartId = 0
        Me.txtMedication.ZTableName = Nothing
        '
        'txtIndex
        '
        Me.txtIndex.Location = New System.Drawing.Point(808, 408)
        Me.txtIndex.MaxLength = 14
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.Size = New System.Drawing.Size(112, 24)
        Me.txtIndex.TabIndex = 67
        Me.txtIndex.Text = ""
        Me.txtIndex.Visible = False
        Me.txtIndex.Z_Val_FieldReference = Nothing
        Me.txtIndex.Z_Val_MaskEdit = ""
        Me.txtIndex.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtIndex.Z_Val_Required = False
        Me.txtIndex.Z_Val_ShowErrorIcon = False
        Me.txtIndex.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtIndex.Z_Val_ValidText = Nothing
        Me.txtIndex.ZColumnName = ""
        Me.txtIndex.ZControlId = 0
        Me.txtIndex.ZDataType = ""
        Me.txtIndex.ZIsKey = False
        Me.txtIndex.ZNotesMiscKey = False
        Me.txtIndex.ZScreenPartId = 0
        Me.txtIndex.ZTableName = Nothing
        '
        'txtChooseVariation
        '
        Me.txtChooseVariation.BackColor = System.Drawing.Color.Transparent
        Me.txtChooseVariation.Location = New System.Drawing.Point(232, 352)
        Me.txtChooseVariation.Name = "txtChooseVariation"
        Me.txtChooseVariation.Size = New System.Drawing.Size(184, 23)
        Me.txtChooseVariation.TabIndex = 68
        Me.txtChooseVariation.Text = "Please choose an option:"
        Me.txtChooseVariation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fgMedOption
        '
        Me.fgMedOption.BackColor = System.Drawing.SystemColors.Window
        Me.fgMedOption.ColumnInfo = "2,0,0,0,0,115,Columns:0{Name:""rxcui"";Caption:""index"";Visible:False;}" & vbTab & "1{Caption:""Ch" & _
            "oose Option"";}" & vbTab
        Me.fgMedOption.ExtendLastCol = True
        Me.fgMedOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgMedOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fgMedOption.Location = New System.Drawing.Point(88, 376)
        Me.fgMedOption.Name = "fgMedOption"
        Me.fgMedOption.Rows.Count = 1
        Me.fgMedOption.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgMedOption.Size = New System.Drawing.Size(872, 120)
        Me.fgMedOption.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{Font:Microsoft Sans Serif, 12pt;}" & vbTab & "Fixed{BackColor:Control;ForeColor:C" & _
            "ontrolText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:Highlight;Fore" & _
            "Color:HighlightText;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Froz" & _
            "en{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:White;Border:Flat,1,ControlDarkDark,Bo" & _
            "th;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkD" & _
            "ark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subto" & _
            "tal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkD" & _
            "ark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subto" & _
            "tal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.fgMedOption.TabIndex = 70
        '
        'labCloseDt
        '
        Me.labCloseDt.BackColor = System.Drawing.Color.Transparent
        Me.labCloseDt.Location = New System.Drawing.Point(8, 224)
        Me.labCloseDt.Name = "labCloseDt"
        Me.labCloseDt.Size = New System.Drawing.Size(128, 23)
        Me.labCloseDt.TabIndex = 71
        Me.labCloseDt.Text = "Date Stopped:"
        Me.labCloseDt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpStopDate
        '
        Me.dtpStopDate.Checked = False
        Me.dtpStopDate.CustomFormat = ""
        Me.dtpStopDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStopDate.Location = New System.Drawing.Point(144, 224)
        Me.dtpStopDate.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpStopDate.Name = "dtpStopDate"
        Me.dtpStopDate.ShowCheckBox = True
        Me.dtpStopDate.Size = New System.Drawing.Size(264, 24)
        Me.dtpStopDate.TabIndex = 72
        Me.dtpStopDate.ZColumnName = "closed_dt"
        Me.dtpStopDate.ZControlId = 0
        Me.dtpStopDate.ZIsKey = False
        Me.dtpStopDate.ZTableName = Nothing
        '
        'SwGroupBox3
        '
        Me.SwGroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.SwGroupBox3.Controls.Add(Me.txtGenericName)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel6)
        Me.SwGroupBox3.Controls.Add(Me.txtRoute)
        Me.SwGroupBox3.Controls.Add(Me.txtForm)
        Me.SwGroupBox3.Controls.Add(Me.txtDose)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel5)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel4)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel2)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel7)
        Me.SwGroupBox3.Controls.Add(Me.SwLabel1)
        Me.SwGroupBox3.Controls.Add(Me.dtpEffectiveDt)
        Me.SwGroupBox3.Controls.Add(Me.SwLabelRxNormcode)
        Me.SwGroupBox3.Controls.Add(Me.txtRxcui)
        Me.SwGroupBox3.Controls.Add(Me.SwLabelStatus)
        Me.SwGroupBox3.Controls.Add(Me.cmbStatus)
        Me.SwGroupBox3.Controls.Add(Me.txtFrequency)
        Me.SwGroupBox3.Controls.Add(Me.labCloseDt)
        Me.SwGroupBox3.Controls.Add(Me.dtpStopDate)
        Me.SwGroupBox3.Location = New System.Drawing.Point(560, 16)
        Me.SwGroupBox3.Name = "SwGroupBox3"
        Me.SwGroupBox3.Size = New System.Drawing.Size(416, 328)
        Me.SwGroupBox3.TabIndex = 73
        Me.SwGroupBox3.TabStop = False
        Me.SwGroupBox3.Text = "Medication Details"
        '
        'ActiveMedicationEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(986, 504)
        Me.Controls.Add(Me.SwGroupBox3)
        Me.Controls.Add(Me.fgMedOption)
        Me.Controls.Add(Me.txtChooseVariation)
        Me.Controls.Add(Me.txtIndex)
        Me.Controls.Add(Me.txtMedication)
        Me.Controls.Add(Me.cmbMedication)
        Me.Controls.Add(Me.txtMedId)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.SwLabel3)
        Me.Name = "ActiveMedicationEdit"
        Me.Text = "Active Medication Edit"
        Me.ZScreenId = 503
        Me.ZTableName = "patient_medications"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.txtMedId, 0)
        Me.Controls.SetChildIndex(Me.cmbMedication, 0)
        Me.Controls.SetChildIndex(Me.txtMedication, 0)
        Me.Controls.SetChildIndex(Me.txtIndex, 0)
        Me.Controls.SetChildIndex(Me.txtChooseVariation, 0)
        Me.Controls.SetChildIndex(Me.fgMedOption, 0)
        Me.Controls.SetChildIndex(Me.SwGroupBox3, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgMedOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SwGroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
