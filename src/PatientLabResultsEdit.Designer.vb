Partial Class PatientLabResultsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    ' Form overrides dispose to clean up the component list.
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

    Friend WithEvents gpContactInformation As Melralin.Solutions.swWindowControls.swGroupBox
    Friend WithEvents SwLabel16 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtNormalRange As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtTestType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtSpecimenCondition As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtTestName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtTestResultValue As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtTestUnitMeasure As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel9 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel10 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtSpecimenSource As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel11 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel12 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel13 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel14 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel15 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtFacilityStreet As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel7 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtFacilityName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel8 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtFacilityCity As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtFacilityState As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtFacilityZipCode As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtLabResultId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwGroupBox1 As Melralin.Solutions.swWindowControls.swGroupBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtLoincCode As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbOrder As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbLinkedItem As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents dtpTestDate As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents SwLabel17 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtAbnormalFlag As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtNumericResult As Melralin.Solutions.swWindowControls.swTextBox

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gpContactInformation = New Melralin.Solutions.swWindowControls.swGroupBox
        Me.txtNumericResult = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel17 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtAbnormalFlag = New Melralin.Solutions.swWindowControls.swTextBox
        Me.dtpTestDate = New Melralin.Solutions.swWindowControls.swDateTimePicker
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbLinkedItem = New Melralin.Solutions.swWindowControls.swComboBox
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbOrder = New Melralin.Solutions.swWindowControls.swComboBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtLoincCode = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel16 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtNormalRange = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtTestType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtSpecimenCondition = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtTestName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtTestResultValue = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtTestUnitMeasure = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel9 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel10 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtSpecimenSource = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel11 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel12 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel13 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel14 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel15 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtFacilityStreet = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtFacilityName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel8 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtFacilityCity = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtFacilityState = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtFacilityZipCode = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtLabResultId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwGroupBox1 = New Melralin.Solutions.swWindowControls.swGroupBox
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpContactInformation.SuspendLayout()
        Me.SwGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(80, 564)
        '
        'swButtonClose
        '
        Me.swButtonClose.Name = "swButtonClose"
        '
        'gpContactInformation
        '
        Me.gpContactInformation.Controls.Add(Me.txtNumericResult)
        Me.gpContactInformation.Controls.Add(Me.SwLabel17)
        Me.gpContactInformation.Controls.Add(Me.txtAbnormalFlag)
        Me.gpContactInformation.Controls.Add(Me.dtpTestDate)
        Me.gpContactInformation.Controls.Add(Me.SwLabel2)
        Me.gpContactInformation.Controls.Add(Me.cmbLinkedItem)
        Me.gpContactInformation.Controls.Add(Me.SwLabel1)
        Me.gpContactInformation.Controls.Add(Me.cmbOrder)
        Me.gpContactInformation.Controls.Add(Me.SwLabel3)
        Me.gpContactInformation.Controls.Add(Me.txtLoincCode)
        Me.gpContactInformation.Controls.Add(Me.SwLabel16)
        Me.gpContactInformation.Controls.Add(Me.txtNormalRange)
        Me.gpContactInformation.Controls.Add(Me.txtTestType)
        Me.gpContactInformation.Controls.Add(Me.txtSpecimenCondition)
        Me.gpContactInformation.Controls.Add(Me.txtTestName)
        Me.gpContactInformation.Controls.Add(Me.txtTestResultValue)
        Me.gpContactInformation.Controls.Add(Me.txtTestUnitMeasure)
        Me.gpContactInformation.Controls.Add(Me.SwLabel9)
        Me.gpContactInformation.Controls.Add(Me.SwLabel10)
        Me.gpContactInformation.Controls.Add(Me.txtSpecimenSource)
        Me.gpContactInformation.Controls.Add(Me.SwLabel11)
        Me.gpContactInformation.Controls.Add(Me.SwLabel12)
        Me.gpContactInformation.Controls.Add(Me.SwLabel13)
        Me.gpContactInformation.Controls.Add(Me.SwLabel14)
        Me.gpContactInformation.Controls.Add(Me.SwLabel15)
        Me.gpContactInformation.Location = New System.Drawing.Point(80, 0)
        Me.gpContactInformation.Name = "gpContactInformation"
        Me.gpContactInformation.Size = New System.Drawing.Size(488, 408)
        Me.gpContactInformation.TabIndex = 83
        Me.gpContactInformation.TabStop = False
        Me.gpContactInformation.Text = "Test Information"
        '
        'txtNumericResult
        '
        Me.txtNumericResult.BackColor = System.Drawing.Color.White
        Me.txtNumericResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumericResult.Location = New System.Drawing.Point(432, 128)
        Me.txtNumericResult.MaxLength = 1
        Me.txtNumericResult.Name = "txtNumericResult"
        Me.txtNumericResult.ReadOnly = True
        Me.txtNumericResult.Size = New System.Drawing.Size(32, 24)
        Me.txtNumericResult.TabIndex = 88
        Me.txtNumericResult.Text = ""
        Me.txtNumericResult.Visible = False
        Me.txtNumericResult.Z_Val_FieldReference = Nothing
        Me.txtNumericResult.Z_Val_MaskEdit = ""
        Me.txtNumericResult.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtNumericResult.Z_Val_Required = False
        Me.txtNumericResult.Z_Val_ShowErrorIcon = False
        Me.txtNumericResult.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtNumericResult.Z_Val_ValidText = Nothing
        Me.txtNumericResult.ZColumnName = "numeric_result"
        Me.txtNumericResult.ZControlId = 0
        Me.txtNumericResult.ZDataType = Nothing
        Me.txtNumericResult.ZIsKey = False
        Me.txtNumericResult.ZNotesMiscKey = False
        Me.txtNumericResult.ZScreenPartId = 0
        Me.txtNumericResult.ZTableName = Nothing
        '
        'SwLabel17
        '
        Me.SwLabel17.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel17.Location = New System.Drawing.Point(8, 216)
        Me.SwLabel17.Name = "SwLabel17"
        Me.SwLabel17.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel17.TabIndex = 23
        Me.SwLabel17.Text = "Abnormal Flag:"
        Me.SwLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAbnormalFlag
        '
        Me.txtAbnormalFlag.BackColor = System.Drawing.Color.White
        Me.txtAbnormalFlag.Location = New System.Drawing.Point(176, 216)
        Me.txtAbnormalFlag.MaxLength = 40
        Me.txtAbnormalFlag.Name = "txtAbnormalFlag"
        Me.txtAbnormalFlag.Size = New System.Drawing.Size(304, 24)
        Me.txtAbnormalFlag.TabIndex = 24
        Me.txtAbnormalFlag.Text = ""
        Me.txtAbnormalFlag.Z_Val_FieldReference = Nothing
        Me.txtAbnormalFlag.Z_Val_MaskEdit = ""
        Me.txtAbnormalFlag.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtAbnormalFlag.Z_Val_Required = False
        Me.txtAbnormalFlag.Z_Val_ShowErrorIcon = False
        Me.txtAbnormalFlag.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtAbnormalFlag.Z_Val_ValidText = Nothing
        Me.txtAbnormalFlag.ZColumnName = "abnormal_flag"
        Me.txtAbnormalFlag.ZControlId = 0
        Me.txtAbnormalFlag.ZDataType = Nothing
        Me.txtAbnormalFlag.ZIsKey = False
        Me.txtAbnormalFlag.ZNotesMiscKey = False
        Me.txtAbnormalFlag.ZScreenPartId = 0
        Me.txtAbnormalFlag.ZTableName = Nothing
        '
        'dtpTestDate
        '
        Me.dtpTestDate.Checked = False
        Me.dtpTestDate.Location = New System.Drawing.Point(176, 24)
        Me.dtpTestDate.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpTestDate.Name = "dtpTestDate"
        Me.dtpTestDate.Size = New System.Drawing.Size(304, 24)
        Me.dtpTestDate.TabIndex = 22
        Me.dtpTestDate.ZColumnName = "test_date"
        Me.dtpTestDate.ZControlId = 0
        Me.dtpTestDate.ZIsKey = False
        Me.dtpTestDate.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(8, 344)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel2.TabIndex = 18
        Me.SwLabel2.Text = "Linked Item:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLinkedItem
        '
        Me.cmbLinkedItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLinkedItem.Location = New System.Drawing.Point(176, 344)
        Me.cmbLinkedItem.Name = "cmbLinkedItem"
        Me.cmbLinkedItem.Size = New System.Drawing.Size(304, 26)
        Me.cmbLinkedItem.TabIndex = 19
        Me.cmbLinkedItem.ZColumnName = "order_id"
        Me.cmbLinkedItem.ZComboBoxId = 42
        Me.cmbLinkedItem.ZControlId = 0
        Me.cmbLinkedItem.ZDataType = "Number"
        Me.cmbLinkedItem.ZIsKey = False
        Me.cmbLinkedItem.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(8, 312)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel1.TabIndex = 16
        Me.SwLabel1.Text = "Linked Order:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOrder
        '
        Me.cmbOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrder.Location = New System.Drawing.Point(176, 312)
        Me.cmbOrder.Name = "cmbOrder"
        Me.cmbOrder.Size = New System.Drawing.Size(304, 26)
        Me.cmbOrder.TabIndex = 17
        Me.cmbOrder.ZColumnName = "patient_order_id"
        Me.cmbOrder.ZComboBoxId = 41
        Me.cmbOrder.ZControlId = 0
        Me.cmbOrder.ZDataType = "Number"
        Me.cmbOrder.ZIsKey = False
        Me.cmbOrder.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(8, 376)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(112, 23)
        Me.SwLabel3.TabIndex = 20
        Me.SwLabel3.Text = "LOINC Code:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLoincCode
        '
        Me.txtLoincCode.BackColor = System.Drawing.Color.White
        Me.txtLoincCode.Location = New System.Drawing.Point(176, 376)
        Me.txtLoincCode.MaxLength = 10
        Me.txtLoincCode.Name = "txtLoincCode"
        Me.txtLoincCode.Size = New System.Drawing.Size(304, 24)
        Me.txtLoincCode.TabIndex = 21
        Me.txtLoincCode.Text = ""
        Me.txtLoincCode.Z_Val_FieldReference = Nothing
        Me.txtLoincCode.Z_Val_MaskEdit = ""
        Me.txtLoincCode.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtLoincCode.Z_Val_Required = False
        Me.txtLoincCode.Z_Val_ShowErrorIcon = False
        Me.txtLoincCode.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtLoincCode.Z_Val_ValidText = Nothing
        Me.txtLoincCode.ZColumnName = "loinc_code"
        Me.txtLoincCode.ZControlId = 0
        Me.txtLoincCode.ZDataType = Nothing
        Me.txtLoincCode.ZIsKey = False
        Me.txtLoincCode.ZNotesMiscKey = False
        Me.txtLoincCode.ZScreenPartId = 0
        Me.txtLoincCode.ZTableName = Nothing
        '
        'SwLabel16
        '
        Me.SwLabel16.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel16.Location = New System.Drawing.Point(8, 184)
        Me.SwLabel16.Name = "SwLabel16"
        Me.SwLabel16.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel16.TabIndex = 10
        Me.SwLabel16.Text = "Normal Range:"
        Me.SwLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNormalRange
        '
        Me.txtNormalRange.BackColor = System.Drawing.Color.White
        Me.txtNormalRange.Location = New System.Drawing.Point(176, 184)
        Me.txtNormalRange.MaxLength = 50
        Me.txtNormalRange.Name = "txtNormalRange"
        Me.txtNormalRange.Size = New System.Drawing.Size(304, 24)
        Me.txtNormalRange.TabIndex = 11
        Me.txtNormalRange.Text = ""
        Me.txtNormalRange.Z_Val_FieldReference = Nothing
        Me.txtNormalRange.Z_Val_MaskEdit = ""
        Me.txtNormalRange.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtNormalRange.Z_Val_Required = False
        Me.txtNormalRange.Z_Val_ShowErrorIcon = False
        Me.txtNormalRange.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtNormalRange.Z_Val_ValidText = Nothing
        Me.txtNormalRange.ZColumnName = "normal_value"
        Me.txtNormalRange.ZControlId = 0
        Me.txtNormalRange.ZDataType = Nothing
        Me.txtNormalRange.ZIsKey = False
        Me.txtNormalRange.ZNotesMiscKey = False
        Me.txtNormalRange.ZScreenPartId = 0
        Me.txtNormalRange.ZTableName = Nothing
        '
        'txtTestType
        '
        Me.txtTestType.BackColor = System.Drawing.Color.White
        Me.txtTestType.Location = New System.Drawing.Point(176, 56)
        Me.txtTestType.MaxLength = 30
        Me.txtTestType.Name = "txtTestType"
        Me.txtTestType.Size = New System.Drawing.Size(304, 24)
        Me.txtTestType.TabIndex = 3
        Me.txtTestType.Text = ""
        Me.txtTestType.Z_Val_FieldReference = Nothing
        Me.txtTestType.Z_Val_MaskEdit = ""
        Me.txtTestType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtTestType.Z_Val_Required = False
        Me.txtTestType.Z_Val_ShowErrorIcon = False
        Me.txtTestType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtTestType.Z_Val_ValidText = Nothing
        Me.txtTestType.ZColumnName = "test_type"
        Me.txtTestType.ZControlId = 0
        Me.txtTestType.ZDataType = Nothing
        Me.txtTestType.ZIsKey = False
        Me.txtTestType.ZNotesMiscKey = False
        Me.txtTestType.ZScreenPartId = 0
        Me.txtTestType.ZTableName = Nothing
        '
        'txtSpecimenCondition
        '
        Me.txtSpecimenCondition.BackColor = System.Drawing.Color.White
        Me.txtSpecimenCondition.Location = New System.Drawing.Point(176, 280)
        Me.txtSpecimenCondition.MaxLength = 50
        Me.txtSpecimenCondition.Name = "txtSpecimenCondition"
        Me.txtSpecimenCondition.Size = New System.Drawing.Size(304, 24)
        Me.txtSpecimenCondition.TabIndex = 15
        Me.txtSpecimenCondition.Text = ""
        Me.txtSpecimenCondition.Z_Val_FieldReference = Nothing
        Me.txtSpecimenCondition.Z_Val_MaskEdit = ""
        Me.txtSpecimenCondition.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtSpecimenCondition.Z_Val_Required = False
        Me.txtSpecimenCondition.Z_Val_ShowErrorIcon = False
        Me.txtSpecimenCondition.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtSpecimenCondition.Z_Val_ValidText = Nothing
        Me.txtSpecimenCondition.ZColumnName = "specimen_condition"
        Me.txtSpecimenCondition.ZControlId = 0
        Me.txtSpecimenCondition.ZDataType = Nothing
        Me.txtSpecimenCondition.ZIsKey = False
        Me.txtSpecimenCondition.ZNotesMiscKey = False
        Me.txtSpecimenCondition.ZScreenPartId = 0
        Me.txtSpecimenCondition.ZTableName = Nothing
        '
        'txtTestName
        '
        Me.txtTestName.BackColor = System.Drawing.Color.White
        Me.txtTestName.Location = New System.Drawing.Point(176, 88)
        Me.txtTestName.MaxLength = 50
        Me.txtTestName.Name = "txtTestName"
        Me.txtTestName.Size = New System.Drawing.Size(304, 24)
        Me.txtTestName.TabIndex = 5
        Me.txtTestName.Text = ""
        Me.txtTestName.Z_Val_FieldReference = Nothing
        Me.txtTestName.Z_Val_MaskEdit = ""
        Me.txtTestName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtTestName.Z_Val_Required = False
        Me.txtTestName.Z_Val_ShowErrorIcon = False
        Me.txtTestName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtTestName.Z_Val_ValidText = Nothing
        Me.txtTestName.ZColumnName = "test_name"
        Me.txtTestName.ZControlId = 0
        Me.txtTestName.ZDataType = Nothing
        Me.txtTestName.ZIsKey = False
        Me.txtTestName.ZNotesMiscKey = False
        Me.txtTestName.ZScreenPartId = 0
        Me.txtTestName.ZTableName = Nothing
        '
        'txtTestResultValue
        '
        Me.txtTestResultValue.BackColor = System.Drawing.Color.White
        Me.txtTestResultValue.Location = New System.Drawing.Point(176, 120)
        Me.txtTestResultValue.MaxLength = 20
        Me.txtTestResultValue.Name = "txtTestResultValue"
        Me.txtTestResultValue.Size = New System.Drawing.Size(152, 24)
        Me.txtTestResultValue.TabIndex = 7
        Me.txtTestResultValue.Text = ""
        Me.txtTestResultValue.Z_Val_FieldReference = Nothing
        Me.txtTestResultValue.Z_Val_MaskEdit = ""
        Me.txtTestResultValue.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtTestResultValue.Z_Val_Required = False
        Me.txtTestResultValue.Z_Val_ShowErrorIcon = False
        Me.txtTestResultValue.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtTestResultValue.Z_Val_ValidText = Nothing
        Me.txtTestResultValue.ZColumnName = "test_result_value"
        Me.txtTestResultValue.ZControlId = 0
        Me.txtTestResultValue.ZDataType = Nothing
        Me.txtTestResultValue.ZIsKey = False
        Me.txtTestResultValue.ZNotesMiscKey = False
        Me.txtTestResultValue.ZScreenPartId = 0
        Me.txtTestResultValue.ZTableName = Nothing
        '
        'txtTestUnitMeasure
        '
        Me.txtTestUnitMeasure.BackColor = System.Drawing.Color.White
        Me.txtTestUnitMeasure.Location = New System.Drawing.Point(176, 152)
        Me.txtTestUnitMeasure.MaxLength = 15
        Me.txtTestUnitMeasure.Name = "txtTestUnitMeasure"
        Me.txtTestUnitMeasure.Size = New System.Drawing.Size(152, 24)
        Me.txtTestUnitMeasure.TabIndex = 9
        Me.txtTestUnitMeasure.Text = ""
        Me.txtTestUnitMeasure.Z_Val_FieldReference = Nothing
        Me.txtTestUnitMeasure.Z_Val_MaskEdit = ""
        Me.txtTestUnitMeasure.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtTestUnitMeasure.Z_Val_Required = False
        Me.txtTestUnitMeasure.Z_Val_ShowErrorIcon = False
        Me.txtTestUnitMeasure.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtTestUnitMeasure.Z_Val_ValidText = Nothing
        Me.txtTestUnitMeasure.ZColumnName = "test_unit_measure"
        Me.txtTestUnitMeasure.ZControlId = 0
        Me.txtTestUnitMeasure.ZDataType = Nothing
        Me.txtTestUnitMeasure.ZIsKey = False
        Me.txtTestUnitMeasure.ZNotesMiscKey = False
        Me.txtTestUnitMeasure.ZScreenPartId = 0
        Me.txtTestUnitMeasure.ZTableName = Nothing
        '
        'SwLabel9
        '
        Me.SwLabel9.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel9.Location = New System.Drawing.Point(8, 280)
        Me.SwLabel9.Name = "SwLabel9"
        Me.SwLabel9.Size = New System.Drawing.Size(176, 24)
        Me.SwLabel9.TabIndex = 14
        Me.SwLabel9.Text = "Condition Of Specimen:"
        Me.SwLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel10
        '
        Me.SwLabel10.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel10.Location = New System.Drawing.Point(8, 248)
        Me.SwLabel10.Name = "SwLabel10"
        Me.SwLabel10.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel10.TabIndex = 12
        Me.SwLabel10.Text = "Specimens Source:"
        Me.SwLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSpecimenSource
        '
        Me.txtSpecimenSource.BackColor = System.Drawing.Color.White
        Me.txtSpecimenSource.Location = New System.Drawing.Point(176, 248)
        Me.txtSpecimenSource.MaxLength = 30
        Me.txtSpecimenSource.Name = "txtSpecimenSource"
        Me.txtSpecimenSource.Size = New System.Drawing.Size(304, 24)
        Me.txtSpecimenSource.TabIndex = 13
        Me.txtSpecimenSource.Text = ""
        Me.txtSpecimenSource.Z_Val_FieldReference = Nothing
        Me.txtSpecimenSource.Z_Val_MaskEdit = ""
        Me.txtSpecimenSource.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtSpecimenSource.Z_Val_Required = False
        Me.txtSpecimenSource.Z_Val_ShowErrorIcon = False
        Me.txtSpecimenSource.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtSpecimenSource.Z_Val_ValidText = Nothing
        Me.txtSpecimenSource.ZColumnName = "specimen_source"
        Me.txtSpecimenSource.ZControlId = 0
        Me.txtSpecimenSource.ZDataType = Nothing
        Me.txtSpecimenSource.ZIsKey = False
        Me.txtSpecimenSource.ZNotesMiscKey = False
        Me.txtSpecimenSource.ZScreenPartId = 0
        Me.txtSpecimenSource.ZTableName = Nothing
        '
        'SwLabel11
        '
        Me.SwLabel11.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel11.Location = New System.Drawing.Point(8, 152)
        Me.SwLabel11.Name = "SwLabel11"
        Me.SwLabel11.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel11.TabIndex = 8
        Me.SwLabel11.Text = "Unit Of Measure:"
        Me.SwLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel12
        '
        Me.SwLabel12.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel12.Location = New System.Drawing.Point(8, 120)
        Me.SwLabel12.Name = "SwLabel12"
        Me.SwLabel12.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel12.TabIndex = 6
        Me.SwLabel12.Text = "Result Value:"
        Me.SwLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel13
        '
        Me.SwLabel13.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel13.Location = New System.Drawing.Point(8, 88)
        Me.SwLabel13.Name = "SwLabel13"
        Me.SwLabel13.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel13.TabIndex = 4
        Me.SwLabel13.Text = "Test Name:"
        Me.SwLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel14
        '
        Me.SwLabel14.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel14.Location = New System.Drawing.Point(8, 56)
        Me.SwLabel14.Name = "SwLabel14"
        Me.SwLabel14.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel14.TabIndex = 2
        Me.SwLabel14.Text = "Test Type:"
        Me.SwLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel15
        '
        Me.SwLabel15.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel15.Location = New System.Drawing.Point(8, 24)
        Me.SwLabel15.Name = "SwLabel15"
        Me.SwLabel15.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel15.TabIndex = 0
        Me.SwLabel15.Text = "Test Date:"
        Me.SwLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel4.Location = New System.Drawing.Point(16, 24)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(136, 23)
        Me.SwLabel4.TabIndex = 0
        Me.SwLabel4.Text = "Name:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel5.Location = New System.Drawing.Point(288, 120)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel5.TabIndex = 8
        Me.SwLabel5.Text = "Zip Code:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFacilityStreet
        '
        Me.txtFacilityStreet.BackColor = System.Drawing.Color.White
        Me.txtFacilityStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacilityStreet.Location = New System.Drawing.Point(176, 56)
        Me.txtFacilityStreet.MaxLength = 50
        Me.txtFacilityStreet.Name = "txtFacilityStreet"
        Me.txtFacilityStreet.Size = New System.Drawing.Size(296, 24)
        Me.txtFacilityStreet.TabIndex = 3
        Me.txtFacilityStreet.Text = ""
        Me.txtFacilityStreet.Z_Val_FieldReference = Nothing
        Me.txtFacilityStreet.Z_Val_MaskEdit = ""
        Me.txtFacilityStreet.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtFacilityStreet.Z_Val_Required = False
        Me.txtFacilityStreet.Z_Val_ShowErrorIcon = False
        Me.txtFacilityStreet.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFacilityStreet.Z_Val_ValidText = Nothing
        Me.txtFacilityStreet.ZColumnName = "facility_street"
        Me.txtFacilityStreet.ZControlId = 0
        Me.txtFacilityStreet.ZDataType = Nothing
        Me.txtFacilityStreet.ZIsKey = False
        Me.txtFacilityStreet.ZNotesMiscKey = False
        Me.txtFacilityStreet.ZScreenPartId = 0
        Me.txtFacilityStreet.ZTableName = Nothing
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel7.Location = New System.Drawing.Point(16, 88)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(137, 23)
        Me.SwLabel7.TabIndex = 4
        Me.SwLabel7.Text = "City:"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFacilityName
        '
        Me.txtFacilityName.BackColor = System.Drawing.Color.White
        Me.txtFacilityName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacilityName.Location = New System.Drawing.Point(176, 24)
        Me.txtFacilityName.MaxLength = 50
        Me.txtFacilityName.Name = "txtFacilityName"
        Me.txtFacilityName.Size = New System.Drawing.Size(296, 24)
        Me.txtFacilityName.TabIndex = 1
        Me.txtFacilityName.Text = ""
        Me.txtFacilityName.Z_Val_FieldReference = Nothing
        Me.txtFacilityName.Z_Val_MaskEdit = ""
        Me.txtFacilityName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtFacilityName.Z_Val_Required = False
        Me.txtFacilityName.Z_Val_ShowErrorIcon = False
        Me.txtFacilityName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFacilityName.Z_Val_ValidText = Nothing
        Me.txtFacilityName.ZColumnName = "facility_name"
        Me.txtFacilityName.ZControlId = 0
        Me.txtFacilityName.ZDataType = Nothing
        Me.txtFacilityName.ZIsKey = False
        Me.txtFacilityName.ZNotesMiscKey = False
        Me.txtFacilityName.ZScreenPartId = 0
        Me.txtFacilityName.ZTableName = Nothing
        '
        'SwLabel8
        '
        Me.SwLabel8.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel8.Location = New System.Drawing.Point(16, 56)
        Me.SwLabel8.Name = "SwLabel8"
        Me.SwLabel8.Size = New System.Drawing.Size(137, 23)
        Me.SwLabel8.TabIndex = 2
        Me.SwLabel8.Text = "Street:"
        Me.SwLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFacilityCity
        '
        Me.txtFacilityCity.BackColor = System.Drawing.Color.White
        Me.txtFacilityCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacilityCity.Location = New System.Drawing.Point(176, 88)
        Me.txtFacilityCity.MaxLength = 30
        Me.txtFacilityCity.Name = "txtFacilityCity"
        Me.txtFacilityCity.Size = New System.Drawing.Size(296, 24)
        Me.txtFacilityCity.TabIndex = 5
        Me.txtFacilityCity.Text = ""
        Me.txtFacilityCity.Z_Val_FieldReference = Nothing
        Me.txtFacilityCity.Z_Val_MaskEdit = ""
        Me.txtFacilityCity.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtFacilityCity.Z_Val_Required = False
        Me.txtFacilityCity.Z_Val_ShowErrorIcon = False
        Me.txtFacilityCity.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFacilityCity.Z_Val_ValidText = Nothing
        Me.txtFacilityCity.ZColumnName = "facility_city"
        Me.txtFacilityCity.ZControlId = 0
        Me.txtFacilityCity.ZDataType = Nothing
        Me.txtFacilityCity.ZIsKey = False
        Me.txtFacilityCity.ZNotesMiscKey = False
        Me.txtFacilityCity.ZScreenPartId = 0
        Me.txtFacilityCity.ZTableName = Nothing
        '
        'txtFacilityState
        '
        Me.txtFacilityState.BackColor = System.Drawing.Color.White
        Me.txtFacilityState.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacilityState.Location = New System.Drawing.Point(176, 120)
        Me.txtFacilityState.MaxLength = 2
        Me.txtFacilityState.Name = "txtFacilityState"
        Me.txtFacilityState.Size = New System.Drawing.Size(44, 24)
        Me.txtFacilityState.TabIndex = 7
        Me.txtFacilityState.Text = ""
        Me.txtFacilityState.Z_Val_FieldReference = Nothing
        Me.txtFacilityState.Z_Val_MaskEdit = ""
        Me.txtFacilityState.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtFacilityState.Z_Val_Required = False
        Me.txtFacilityState.Z_Val_ShowErrorIcon = False
        Me.txtFacilityState.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFacilityState.Z_Val_ValidText = Nothing
        Me.txtFacilityState.ZColumnName = "facility_state"
        Me.txtFacilityState.ZControlId = 0
        Me.txtFacilityState.ZDataType = Nothing
        Me.txtFacilityState.ZIsKey = False
        Me.txtFacilityState.ZNotesMiscKey = False
        Me.txtFacilityState.ZScreenPartId = 0
        Me.txtFacilityState.ZTableName = Nothing
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel6.Location = New System.Drawing.Point(16, 120)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel6.TabIndex = 6
        Me.SwLabel6.Text = "State:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFacilityZipCode
        '
        Me.txtFacilityZipCode.BackColor = System.Drawing.Color.White
        Me.txtFacilityZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacilityZipCode.Location = New System.Drawing.Point(376, 120)
        Me.txtFacilityZipCode.MaxLength = 5
        Me.txtFacilityZipCode.Name = "txtFacilityZipCode"
        Me.txtFacilityZipCode.Size = New System.Drawing.Size(98, 24)
        Me.txtFacilityZipCode.TabIndex = 9
        Me.txtFacilityZipCode.Text = ""
        Me.txtFacilityZipCode.Z_Val_FieldReference = Nothing
        Me.txtFacilityZipCode.Z_Val_MaskEdit = ""
        Me.txtFacilityZipCode.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtFacilityZipCode.Z_Val_Required = False
        Me.txtFacilityZipCode.Z_Val_ShowErrorIcon = False
        Me.txtFacilityZipCode.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtFacilityZipCode.Z_Val_ValidText = Nothing
        Me.txtFacilityZipCode.ZColumnName = "facility_zipcode"
        Me.txtFacilityZipCode.ZControlId = 0
        Me.txtFacilityZipCode.ZDataType = Nothing
        Me.txtFacilityZipCode.ZIsKey = False
        Me.txtFacilityZipCode.ZNotesMiscKey = False
        Me.txtFacilityZipCode.ZScreenPartId = 0
        Me.txtFacilityZipCode.ZTableName = Nothing
        '
        'txtLabResultId
        '
        Me.txtLabResultId.BackColor = System.Drawing.Color.White
        Me.txtLabResultId.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabResultId.Location = New System.Drawing.Point(432, 0)
        Me.txtLabResultId.Name = "txtLabResultId"
        Me.txtLabResultId.ReadOnly = True
        Me.txtLabResultId.Size = New System.Drawing.Size(32, 24)
        Me.txtLabResultId.TabIndex = 86
        Me.txtLabResultId.Text = ""
        Me.txtLabResultId.Visible = False
        Me.txtLabResultId.Z_Val_FieldReference = Nothing
        Me.txtLabResultId.Z_Val_MaskEdit = ""
        Me.txtLabResultId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtLabResultId.Z_Val_Required = False
        Me.txtLabResultId.Z_Val_ShowErrorIcon = False
        Me.txtLabResultId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtLabResultId.Z_Val_ValidText = Nothing
        Me.txtLabResultId.ZColumnName = "lab_result_id"
        Me.txtLabResultId.ZControlId = 0
        Me.txtLabResultId.ZDataType = Nothing
        Me.txtLabResultId.ZIsKey = True
        Me.txtLabResultId.ZNotesMiscKey = False
        Me.txtLabResultId.ZScreenPartId = 0
        Me.txtLabResultId.ZTableName = Nothing
        '
        'SwGroupBox1
        '
        Me.SwGroupBox1.Controls.Add(Me.SwLabel4)
        Me.SwGroupBox1.Controls.Add(Me.SwLabel5)
        Me.SwGroupBox1.Controls.Add(Me.txtFacilityStreet)
        Me.SwGroupBox1.Controls.Add(Me.SwLabel7)
        Me.SwGroupBox1.Controls.Add(Me.txtFacilityName)
        Me.SwGroupBox1.Controls.Add(Me.SwLabel8)
        Me.SwGroupBox1.Controls.Add(Me.txtFacilityCity)
        Me.SwGroupBox1.Controls.Add(Me.txtFacilityState)
        Me.SwGroupBox1.Controls.Add(Me.SwLabel6)
        Me.SwGroupBox1.Controls.Add(Me.txtFacilityZipCode)
        Me.SwGroupBox1.Controls.Add(Me.txtLabResultId)
        Me.SwGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwGroupBox1.Location = New System.Drawing.Point(80, 408)
        Me.SwGroupBox1.Name = "SwGroupBox1"
        Me.SwGroupBox1.Size = New System.Drawing.Size(488, 152)
        Me.SwGroupBox1.TabIndex = 84
        Me.SwGroupBox1.TabStop = False
        Me.SwGroupBox1.Text = "Lab Information"
        '
        'txtPatientId
        '
        Me.txtPatientId.BackColor = System.Drawing.Color.White
        Me.txtPatientId.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatientId.Location = New System.Drawing.Point(80, 304)
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.ReadOnly = True
        Me.txtPatientId.Size = New System.Drawing.Size(32, 24)
        Me.txtPatientId.TabIndex = 87
        Me.txtPatientId.Text = ""
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Digits
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = Nothing
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'PatientLabResultsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(570, 564)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.gpContactInformation)
        Me.Controls.Add(Me.SwGroupBox1)
        Me.Name = "PatientLabResultsEdit"
        Me.Text = "Add New Lab Result"
        Me.ZTableName = "patient_lab_results"
        Me.Controls.SetChildIndex(Me.SwGroupBox1, 0)
        Me.Controls.SetChildIndex(Me.gpContactInformation, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpContactInformation.ResumeLayout(False)
        Me.SwGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
