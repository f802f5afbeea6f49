Partial Class PatientVaccinationsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientVaccinationsEdit))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.SwButtonGeneric6 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric7 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.Label15 = New System.Windows.Forms.Label
        Me.dtpRegStatDt = New C1.Win.C1Input.C1DateEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtpPubEffctDt = New C1.Win.C1Input.C1DateEdit
        Me.SwButtonGeneric5 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric4 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.cmbCompletionStatus = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.SwCheckBox2 = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.SwTextBox12 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.SwTextBox11 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cbHistoricalRecord = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cmbRoute = New Melralin.Solutions.swWindowControls.swComboBox
        Me.lblUnitsSymbol = New System.Windows.Forms.Label
        Me.cmbSite = New Melralin.Solutions.swWindowControls.swComboBox
        Me.txtRoute = New Melralin.Solutions.swWindowControls.swTextBox
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEmployee = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtFillerOrderNumber = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtOrderControl = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtStartDT = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtEndDt = New Melralin.Solutions.swWindowControls.swTextBox
        Me.dtpEnd = New C1.Win.C1Input.C1DateEdit
        Me.dtpStart = New C1.Win.C1Input.C1DateEdit
        Me.txtUnitSymbol = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtVaccinationID = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatientID = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtInjectionSite = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtLot = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtManufacturerID = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtManufacturer = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtUnits = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtAmount = New Melralin.Solutions.swWindowControls.swTextBox
        Me.cmbVaccinations = New Melralin.Solutions.swWindowControls.swComboBox
        Me.lblVaccination = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.lblManufacturer = New System.Windows.Forms.Label
        Me.lblManCode = New System.Windows.Forms.Label
        Me.lblLot = New System.Windows.Forms.Label
        Me.lblinjectionSite = New System.Windows.Forms.Label
        Me.lblinjectionRoute = New System.Windows.Forms.Label
        Me.lblBeginTime = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SwButtonGeneric3 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric2 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric1 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbPublicityCode = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAdminNotes = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbOffice = New Melralin.Solutions.swWindowControls.swComboBox
        Me.cmbRefuse = New Melralin.Solutions.swWindowControls.swComboBox
        Me.txtPublishedDate = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPresentedDate = New Melralin.Solutions.swWindowControls.swTextBox
        Me.dtpPresentedDT = New C1.Win.C1Input.C1DateEdit
        Me.dtpPublishedDT = New C1.Win.C1Input.C1DateEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.SwTextBox3 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.SwTextBox2 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwTextBox1 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbAdministeringPv = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbOrderingPv = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbDocument = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbImmunizationInfoSource = New Melralin.Solutions.swWindowControls.swComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbFinancialClass = New Melralin.Solutions.swWindowControls.swComboBox
        Me.SwTextBox10 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwTextBox9 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbCdcObservationIdentifier = New Melralin.Solutions.swWindowControls.swComboBox
        Me.txtExpDate = New Melralin.Solutions.swWindowControls.swTextBox
        Me.dtpExpDate = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.SwTextBox4 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwTextBox5 = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnRemovePublication = New C1.Win.C1Input.C1Button
        Me.btnAddPublication = New C1.Win.C1Input.C1Button
        Me.fgPublicationPresented = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.fgErrors = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnMark = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric8 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric9 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric10 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric11 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric12 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric13 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.SwButtonGeneric14 = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dtpRegStatDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpPubEffctDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dtpPresentedDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpPublishedDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.fgPublicationPresented, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.btnMark)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 491)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnMark, 0)
        '
        'swButtonClose
        '
        Me.swButtonClose.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(80, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(716, 350)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric8)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric9)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric10)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric11)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric6)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric7)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.dtpRegStatDt)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.dtpPubEffctDt)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric5)
        Me.TabPage1.Controls.Add(Me.SwButtonGeneric4)
        Me.TabPage1.Controls.Add(Me.cmbCompletionStatus)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.SwCheckBox2)
        Me.TabPage1.Controls.Add(Me.SwTextBox12)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.SwTextBox11)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.cbHistoricalRecord)
        Me.TabPage1.Controls.Add(Me.cmbRoute)
        Me.TabPage1.Controls.Add(Me.lblUnitsSymbol)
        Me.TabPage1.Controls.Add(Me.cmbSite)
        Me.TabPage1.Controls.Add(Me.txtRoute)
        Me.TabPage1.Controls.Add(Me.cmbStatus)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtEmployee)
        Me.TabPage1.Controls.Add(Me.txtFillerOrderNumber)
        Me.TabPage1.Controls.Add(Me.txtOrderControl)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtStartDT)
        Me.TabPage1.Controls.Add(Me.txtEndDt)
        Me.TabPage1.Controls.Add(Me.dtpEnd)
        Me.TabPage1.Controls.Add(Me.dtpStart)
        Me.TabPage1.Controls.Add(Me.txtUnitSymbol)
        Me.TabPage1.Controls.Add(Me.txtVaccinationID)
        Me.TabPage1.Controls.Add(Me.txtPatientID)
        Me.TabPage1.Controls.Add(Me.txtInjectionSite)
        Me.TabPage1.Controls.Add(Me.txtLot)
        Me.TabPage1.Controls.Add(Me.txtManufacturerID)
        Me.TabPage1.Controls.Add(Me.txtManufacturer)
        Me.TabPage1.Controls.Add(Me.txtUnits)
        Me.TabPage1.Controls.Add(Me.txtAmount)
        Me.TabPage1.Controls.Add(Me.cmbVaccinations)
        Me.TabPage1.Controls.Add(Me.lblVaccination)
        Me.TabPage1.Controls.Add(Me.lblAmount)
        Me.TabPage1.Controls.Add(Me.lblUnits)
        Me.TabPage1.Controls.Add(Me.lblManufacturer)
        Me.TabPage1.Controls.Add(Me.lblManCode)
        Me.TabPage1.Controls.Add(Me.lblLot)
        Me.TabPage1.Controls.Add(Me.lblinjectionSite)
        Me.TabPage1.Controls.Add(Me.lblinjectionRoute)
        Me.TabPage1.Controls.Add(Me.lblBeginTime)
        Me.TabPage1.Controls.Add(Me.lblEndTime)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(708, 319)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        '
        'SwButtonGeneric6
        '
        Me.SwButtonGeneric6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric6.Location = New System.Drawing.Point(593, 568)
        Me.SwButtonGeneric6.Name = "SwButtonGeneric6"
        Me.SwButtonGeneric6.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric6.TabIndex = 40
        Me.SwButtonGeneric6.Text = "M"
        Me.SwButtonGeneric6.ZControlId = 0
        '
        'SwButtonGeneric7
        '
        Me.SwButtonGeneric7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric7.Location = New System.Drawing.Point(593, 597)
        Me.SwButtonGeneric7.Name = "SwButtonGeneric7"
        Me.SwButtonGeneric7.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric7.TabIndex = 43
        Me.SwButtonGeneric7.Text = "M"
        Me.SwButtonGeneric7.ZControlId = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(15, 602)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 23)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Reg Status Dt:"
        '
        'dtpRegStatDt
        '
        Me.dtpRegStatDt.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpRegStatDt.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpRegStatDt.EmptyAsNull = True
        Me.dtpRegStatDt.Location = New System.Drawing.Point(187, 599)
        Me.dtpRegStatDt.Name = "dtpRegStatDt"
        Me.dtpRegStatDt.Size = New System.Drawing.Size(400, 20)
        Me.dtpRegStatDt.TabIndex = 42
        Me.dtpRegStatDt.Tag = Nothing
        Me.dtpRegStatDt.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpRegStatDt.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(15, 573)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 23)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Published Effct Dt:"
        '
        'dtpPubEffctDt
        '
        Me.dtpPubEffctDt.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpPubEffctDt.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpPubEffctDt.EmptyAsNull = True
        Me.dtpPubEffctDt.Location = New System.Drawing.Point(187, 570)
        Me.dtpPubEffctDt.Name = "dtpPubEffctDt"
        Me.dtpPubEffctDt.Size = New System.Drawing.Size(400, 20)
        Me.dtpPubEffctDt.TabIndex = 39
        Me.dtpPubEffctDt.Tag = Nothing
        Me.dtpPubEffctDt.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpPubEffctDt.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'SwButtonGeneric5
        '
        Me.SwButtonGeneric5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric5.Location = New System.Drawing.Point(593, 413)
        Me.SwButtonGeneric5.Name = "SwButtonGeneric5"
        Me.SwButtonGeneric5.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric5.TabIndex = 29
        Me.SwButtonGeneric5.Text = "M"
        Me.SwButtonGeneric5.ZControlId = 0
        '
        'SwButtonGeneric4
        '
        Me.SwButtonGeneric4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric4.Location = New System.Drawing.Point(593, 382)
        Me.SwButtonGeneric4.Name = "SwButtonGeneric4"
        Me.SwButtonGeneric4.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric4.TabIndex = 26
        Me.SwButtonGeneric4.Text = "M"
        Me.SwButtonGeneric4.ZControlId = 0
        '
        'cmbCompletionStatus
        '
        Me.cmbCompletionStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompletionStatus.Location = New System.Drawing.Point(186, 479)
        Me.cmbCompletionStatus.Name = "cmbCompletionStatus"
        Me.cmbCompletionStatus.Size = New System.Drawing.Size(401, 26)
        Me.cmbCompletionStatus.TabIndex = 33
        Me.cmbCompletionStatus.ZColumnName = "completion_status"
        Me.cmbCompletionStatus.ZComboBoxId = -68
        Me.cmbCompletionStatus.ZControlId = 0
        Me.cmbCompletionStatus.ZDataType = Nothing
        Me.cmbCompletionStatus.ZIsKey = False
        Me.cmbCompletionStatus.ZTableName = "patient_vaccinations"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(15, 482)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 23)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Completion Status:"
        '
        'SwCheckBox2
        '
        Me.SwCheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox2.Location = New System.Drawing.Point(212, 6)
        Me.SwCheckBox2.Name = "SwCheckBox2"
        Me.SwCheckBox2.Size = New System.Drawing.Size(295, 24)
        Me.SwCheckBox2.TabIndex = 1
        Me.SwCheckBox2.Text = "Disease with presumed immunity"
        Me.SwCheckBox2.UseVisualStyleBackColor = False
        Me.SwCheckBox2.ZCheckedColor = 0
        Me.SwCheckBox2.ZColumnName = "disease_immunity"
        Me.SwCheckBox2.ZControlId = 0
        Me.SwCheckBox2.ZDatabaseValue = Nothing
        Me.SwCheckBox2.ZIsKey = False
        Me.SwCheckBox2.ZSaveValue = "Y"
        Me.SwCheckBox2.ZTableName = Nothing
        '
        'SwTextBox12
        '
        Me.SwTextBox12.Location = New System.Drawing.Point(185, 540)
        Me.SwTextBox12.MaxLength = 20
        Me.SwTextBox12.Name = "SwTextBox12"
        Me.SwTextBox12.Size = New System.Drawing.Size(402, 24)
        Me.SwTextBox12.TabIndex = 37
        Me.SwTextBox12.Text = "NIST MPI"
        Me.SwTextBox12.Z_Val_FieldReference = Nothing
        Me.SwTextBox12.Z_Val_MaskEdit = ""
        Me.SwTextBox12.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox12.Z_Val_Required = False
        Me.SwTextBox12.Z_Val_ShowErrorIcon = False
        Me.SwTextBox12.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox12.Z_Val_ValidText = Nothing
        Me.SwTextBox12.ZColumnName = "patient_authority_b"
        Me.SwTextBox12.ZControlId = 0
        Me.SwTextBox12.ZDataType = ""
        Me.SwTextBox12.ZIsKey = False
        Me.SwTextBox12.ZNotesMiscKey = False
        Me.SwTextBox12.ZScreenPartId = 0
        Me.SwTextBox12.ZTableName = "patient_vaccinations"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(15, 540)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 23)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Patient Authority B:"
        '
        'SwTextBox11
        '
        Me.SwTextBox11.Location = New System.Drawing.Point(185, 508)
        Me.SwTextBox11.MaxLength = 20
        Me.SwTextBox11.Name = "SwTextBox11"
        Me.SwTextBox11.Size = New System.Drawing.Size(402, 24)
        Me.SwTextBox11.TabIndex = 35
        Me.SwTextBox11.Text = "NIST MPI"
        Me.SwTextBox11.Z_Val_FieldReference = Nothing
        Me.SwTextBox11.Z_Val_MaskEdit = ""
        Me.SwTextBox11.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox11.Z_Val_Required = False
        Me.SwTextBox11.Z_Val_ShowErrorIcon = False
        Me.SwTextBox11.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox11.Z_Val_ValidText = Nothing
        Me.SwTextBox11.ZColumnName = "assigning_authority"
        Me.SwTextBox11.ZControlId = 0
        Me.SwTextBox11.ZDataType = ""
        Me.SwTextBox11.ZIsKey = False
        Me.SwTextBox11.ZNotesMiscKey = False
        Me.SwTextBox11.ZScreenPartId = 0
        Me.SwTextBox11.ZTableName = "patient_vaccinations"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(15, 508)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(164, 23)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Patient Authority A:"
        '
        'cbHistoricalRecord
        '
        Me.cbHistoricalRecord.BackColor = System.Drawing.Color.Transparent
        Me.cbHistoricalRecord.Location = New System.Drawing.Point(18, 6)
        Me.cbHistoricalRecord.Name = "cbHistoricalRecord"
        Me.cbHistoricalRecord.Size = New System.Drawing.Size(170, 24)
        Me.cbHistoricalRecord.TabIndex = 0
        Me.cbHistoricalRecord.Text = "Historical Record"
        Me.cbHistoricalRecord.UseVisualStyleBackColor = False
        Me.cbHistoricalRecord.ZCheckedColor = 0
        Me.cbHistoricalRecord.ZColumnName = "historical_record"
        Me.cbHistoricalRecord.ZControlId = 0
        Me.cbHistoricalRecord.ZDatabaseValue = Nothing
        Me.cbHistoricalRecord.ZIsKey = False
        Me.cbHistoricalRecord.ZSaveValue = "Y"
        Me.cbHistoricalRecord.ZTableName = Nothing
        '
        'cmbRoute
        '
        Me.cmbRoute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoute.Location = New System.Drawing.Point(185, 291)
        Me.cmbRoute.Name = "cmbRoute"
        Me.cmbRoute.Size = New System.Drawing.Size(400, 26)
        Me.cmbRoute.TabIndex = 19
        Me.cmbRoute.ZColumnName = "injection_route_text"
        Me.cmbRoute.ZComboBoxId = 52
        Me.cmbRoute.ZControlId = 0
        Me.cmbRoute.ZDataType = "Number"
        Me.cmbRoute.ZIsKey = False
        Me.cmbRoute.ZTableName = Nothing
        '
        'lblUnitsSymbol
        '
        Me.lblUnitsSymbol.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitsSymbol.Location = New System.Drawing.Point(15, 131)
        Me.lblUnitsSymbol.Name = "lblUnitsSymbol"
        Me.lblUnitsSymbol.Size = New System.Drawing.Size(120, 23)
        Me.lblUnitsSymbol.TabIndex = 8
        Me.lblUnitsSymbol.Text = "Unit Symbol:"
        '
        'cmbSite
        '
        Me.cmbSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSite.Location = New System.Drawing.Point(185, 259)
        Me.cmbSite.Name = "cmbSite"
        Me.cmbSite.Size = New System.Drawing.Size(400, 26)
        Me.cmbSite.TabIndex = 17
        Me.cmbSite.ZColumnName = "injection_site_text"
        Me.cmbSite.ZComboBoxId = 53
        Me.cmbSite.ZControlId = 0
        Me.cmbSite.ZDataType = "Number"
        Me.cmbSite.ZIsKey = False
        Me.cmbSite.ZTableName = Nothing
        '
        'txtRoute
        '
        Me.txtRoute.Location = New System.Drawing.Point(592, 291)
        Me.txtRoute.MaxLength = 50
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(35, 24)
        Me.txtRoute.TabIndex = 115
        Me.txtRoute.Visible = False
        Me.txtRoute.Z_Val_FieldReference = Nothing
        Me.txtRoute.Z_Val_MaskEdit = ""
        Me.txtRoute.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtRoute.Z_Val_Required = False
        Me.txtRoute.Z_Val_ShowErrorIcon = False
        Me.txtRoute.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtRoute.Z_Val_ValidText = Nothing
        Me.txtRoute.ZColumnName = "injection_route"
        Me.txtRoute.ZControlId = 0
        Me.txtRoute.ZDataType = ""
        Me.txtRoute.ZIsKey = False
        Me.txtRoute.ZNotesMiscKey = False
        Me.txtRoute.ZScreenPartId = 0
        Me.txtRoute.ZTableName = "patient_vaccinations"
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(185, 443)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(402, 26)
        Me.cmbStatus.TabIndex = 31
        Me.cmbStatus.ZColumnName = "immunization_registry_status"
        Me.cmbStatus.ZComboBoxId = -11
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = Nothing
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(15, 445)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(236, 23)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Immunization Registry:"
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(481, 614)
        Me.txtEmployee.MaxLength = 100
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.Size = New System.Drawing.Size(48, 24)
        Me.txtEmployee.TabIndex = 109
        Me.txtEmployee.Visible = False
        Me.txtEmployee.Z_Val_FieldReference = Nothing
        Me.txtEmployee.Z_Val_MaskEdit = ""
        Me.txtEmployee.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtEmployee.Z_Val_Required = False
        Me.txtEmployee.Z_Val_ShowErrorIcon = False
        Me.txtEmployee.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtEmployee.Z_Val_ValidText = Nothing
        Me.txtEmployee.ZColumnName = "employee_id"
        Me.txtEmployee.ZControlId = 0
        Me.txtEmployee.ZDataType = ""
        Me.txtEmployee.ZIsKey = False
        Me.txtEmployee.ZNotesMiscKey = False
        Me.txtEmployee.ZScreenPartId = 0
        Me.txtEmployee.ZTableName = "patient_vaccinations"
        '
        'txtFillerOrderNumber
        '
        Me.txtFillerOrderNumber.Location = New System.Drawing.Point(186, 354)
        Me.txtFillerOrderNumber.MaxLength = 50
        Me.txtFillerOrderNumber.Name = "txtFillerOrderNumber"
        Me.txtFillerOrderNumber.Size = New System.Drawing.Size(400, 24)
        Me.txtFillerOrderNumber.TabIndex = 23
        Me.txtFillerOrderNumber.Tag = ""
        Me.txtFillerOrderNumber.Text = "IZ-000000^NDA"
        Me.txtFillerOrderNumber.Z_Val_FieldReference = Nothing
        Me.txtFillerOrderNumber.Z_Val_MaskEdit = ""
        Me.txtFillerOrderNumber.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtFillerOrderNumber.Z_Val_Required = False
        Me.txtFillerOrderNumber.Z_Val_ShowErrorIcon = False
        Me.txtFillerOrderNumber.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtFillerOrderNumber.Z_Val_ValidText = Nothing
        Me.txtFillerOrderNumber.ZColumnName = "filler_order_number"
        Me.txtFillerOrderNumber.ZControlId = 0
        Me.txtFillerOrderNumber.ZDataType = ""
        Me.txtFillerOrderNumber.ZIsKey = False
        Me.txtFillerOrderNumber.ZNotesMiscKey = False
        Me.txtFillerOrderNumber.ZScreenPartId = 0
        Me.txtFillerOrderNumber.ZTableName = "patient_vaccinations"
        '
        'txtOrderControl
        '
        Me.txtOrderControl.Location = New System.Drawing.Point(186, 322)
        Me.txtOrderControl.MaxLength = 50
        Me.txtOrderControl.Name = "txtOrderControl"
        Me.txtOrderControl.Size = New System.Drawing.Size(400, 24)
        Me.txtOrderControl.TabIndex = 21
        Me.txtOrderControl.Text = "RE"
        Me.txtOrderControl.Z_Val_FieldReference = Nothing
        Me.txtOrderControl.Z_Val_MaskEdit = ""
        Me.txtOrderControl.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtOrderControl.Z_Val_Required = False
        Me.txtOrderControl.Z_Val_ShowErrorIcon = False
        Me.txtOrderControl.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtOrderControl.Z_Val_ValidText = Nothing
        Me.txtOrderControl.ZColumnName = "order_control"
        Me.txtOrderControl.ZControlId = 0
        Me.txtOrderControl.ZDataType = ""
        Me.txtOrderControl.ZIsKey = False
        Me.txtOrderControl.ZNotesMiscKey = False
        Me.txtOrderControl.ZScreenPartId = 0
        Me.txtOrderControl.ZTableName = "patient_vaccinations"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(15, 322)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Order Control:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label3.Location = New System.Drawing.Point(15, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 23)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Filler Order Number:"
        '
        'txtStartDT
        '
        Me.txtStartDT.Location = New System.Drawing.Point(145, 384)
        Me.txtStartDT.MaxLength = 50
        Me.txtStartDT.Name = "txtStartDT"
        Me.txtStartDT.Size = New System.Drawing.Size(16, 24)
        Me.txtStartDT.TabIndex = 104
        Me.txtStartDT.Visible = False
        Me.txtStartDT.Z_Val_FieldReference = Nothing
        Me.txtStartDT.Z_Val_MaskEdit = ""
        Me.txtStartDT.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtStartDT.Z_Val_Required = False
        Me.txtStartDT.Z_Val_ShowErrorIcon = False
        Me.txtStartDT.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtStartDT.Z_Val_ValidText = Nothing
        Me.txtStartDT.ZColumnName = "start_dt"
        Me.txtStartDT.ZControlId = 0
        Me.txtStartDT.ZDataType = ""
        Me.txtStartDT.ZIsKey = False
        Me.txtStartDT.ZNotesMiscKey = False
        Me.txtStartDT.ZScreenPartId = 0
        Me.txtStartDT.ZTableName = "patient_vaccinations"
        '
        'txtEndDt
        '
        Me.txtEndDt.Location = New System.Drawing.Point(145, 416)
        Me.txtEndDt.MaxLength = 50
        Me.txtEndDt.Name = "txtEndDt"
        Me.txtEndDt.Size = New System.Drawing.Size(16, 24)
        Me.txtEndDt.TabIndex = 103
        Me.txtEndDt.Visible = False
        Me.txtEndDt.Z_Val_FieldReference = Nothing
        Me.txtEndDt.Z_Val_MaskEdit = ""
        Me.txtEndDt.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtEndDt.Z_Val_Required = False
        Me.txtEndDt.Z_Val_ShowErrorIcon = False
        Me.txtEndDt.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtEndDt.Z_Val_ValidText = Nothing
        Me.txtEndDt.ZColumnName = "end_dt"
        Me.txtEndDt.ZControlId = 0
        Me.txtEndDt.ZDataType = ""
        Me.txtEndDt.ZIsKey = False
        Me.txtEndDt.ZNotesMiscKey = False
        Me.txtEndDt.ZScreenPartId = 0
        Me.txtEndDt.ZTableName = "patient_vaccinations"
        '
        'dtpEnd
        '
        Me.dtpEnd.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpEnd.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEnd.EmptyAsNull = True
        Me.dtpEnd.Location = New System.Drawing.Point(186, 416)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(400, 20)
        Me.dtpEnd.TabIndex = 28
        Me.dtpEnd.Tag = Nothing
        Me.dtpEnd.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpEnd.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'dtpStart
        '
        Me.dtpStart.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpStart.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpStart.EmptyAsNull = True
        Me.dtpStart.Location = New System.Drawing.Point(186, 384)
        Me.dtpStart.Name = "dtpStart"
        Me.dtpStart.Size = New System.Drawing.Size(400, 20)
        Me.dtpStart.TabIndex = 25
        Me.dtpStart.Tag = Nothing
        Me.dtpStart.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpStart.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'txtUnitSymbol
        '
        Me.txtUnitSymbol.Location = New System.Drawing.Point(186, 131)
        Me.txtUnitSymbol.MaxLength = 50
        Me.txtUnitSymbol.Name = "txtUnitSymbol"
        Me.txtUnitSymbol.Size = New System.Drawing.Size(400, 24)
        Me.txtUnitSymbol.TabIndex = 9
        Me.txtUnitSymbol.Z_Val_FieldReference = Nothing
        Me.txtUnitSymbol.Z_Val_MaskEdit = ""
        Me.txtUnitSymbol.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtUnitSymbol.Z_Val_Required = False
        Me.txtUnitSymbol.Z_Val_ShowErrorIcon = False
        Me.txtUnitSymbol.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtUnitSymbol.Z_Val_ValidText = Nothing
        Me.txtUnitSymbol.ZColumnName = "injection_units_type"
        Me.txtUnitSymbol.ZControlId = 0
        Me.txtUnitSymbol.ZDataType = ""
        Me.txtUnitSymbol.ZIsKey = False
        Me.txtUnitSymbol.ZNotesMiscKey = False
        Me.txtUnitSymbol.ZScreenPartId = 0
        Me.txtUnitSymbol.ZTableName = "patient_vaccinations"
        '
        'txtVaccinationID
        '
        Me.txtVaccinationID.Location = New System.Drawing.Point(424, 614)
        Me.txtVaccinationID.MaxLength = 100
        Me.txtVaccinationID.Name = "txtVaccinationID"
        Me.txtVaccinationID.Size = New System.Drawing.Size(48, 24)
        Me.txtVaccinationID.TabIndex = 100
        Me.txtVaccinationID.Visible = False
        Me.txtVaccinationID.Z_Val_FieldReference = Nothing
        Me.txtVaccinationID.Z_Val_MaskEdit = ""
        Me.txtVaccinationID.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtVaccinationID.Z_Val_Required = False
        Me.txtVaccinationID.Z_Val_ShowErrorIcon = False
        Me.txtVaccinationID.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtVaccinationID.Z_Val_ValidText = Nothing
        Me.txtVaccinationID.ZColumnName = "vaccination_ID"
        Me.txtVaccinationID.ZControlId = 0
        Me.txtVaccinationID.ZDataType = ""
        Me.txtVaccinationID.ZIsKey = True
        Me.txtVaccinationID.ZNotesMiscKey = False
        Me.txtVaccinationID.ZScreenPartId = 0
        Me.txtVaccinationID.ZTableName = "patient_vaccinations"
        '
        'txtPatientID
        '
        Me.txtPatientID.Location = New System.Drawing.Point(368, 614)
        Me.txtPatientID.MaxLength = 100
        Me.txtPatientID.Name = "txtPatientID"
        Me.txtPatientID.Size = New System.Drawing.Size(48, 24)
        Me.txtPatientID.TabIndex = 99
        Me.txtPatientID.Visible = False
        Me.txtPatientID.Z_Val_FieldReference = Nothing
        Me.txtPatientID.Z_Val_MaskEdit = ""
        Me.txtPatientID.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtPatientID.Z_Val_Required = False
        Me.txtPatientID.Z_Val_ShowErrorIcon = False
        Me.txtPatientID.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtPatientID.Z_Val_ValidText = Nothing
        Me.txtPatientID.ZColumnName = "patient_ID"
        Me.txtPatientID.ZControlId = 0
        Me.txtPatientID.ZDataType = ""
        Me.txtPatientID.ZIsKey = True
        Me.txtPatientID.ZNotesMiscKey = False
        Me.txtPatientID.ZScreenPartId = 0
        Me.txtPatientID.ZTableName = "patient_vaccinations"
        '
        'txtInjectionSite
        '
        Me.txtInjectionSite.Location = New System.Drawing.Point(592, 259)
        Me.txtInjectionSite.MaxLength = 50
        Me.txtInjectionSite.Name = "txtInjectionSite"
        Me.txtInjectionSite.Size = New System.Drawing.Size(33, 24)
        Me.txtInjectionSite.TabIndex = 84
        Me.txtInjectionSite.Visible = False
        Me.txtInjectionSite.Z_Val_FieldReference = Nothing
        Me.txtInjectionSite.Z_Val_MaskEdit = ""
        Me.txtInjectionSite.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtInjectionSite.Z_Val_Required = False
        Me.txtInjectionSite.Z_Val_ShowErrorIcon = False
        Me.txtInjectionSite.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtInjectionSite.Z_Val_ValidText = Nothing
        Me.txtInjectionSite.ZColumnName = "injection_site"
        Me.txtInjectionSite.ZControlId = 0
        Me.txtInjectionSite.ZDataType = ""
        Me.txtInjectionSite.ZIsKey = False
        Me.txtInjectionSite.ZNotesMiscKey = False
        Me.txtInjectionSite.ZScreenPartId = 0
        Me.txtInjectionSite.ZTableName = "patient_vaccinations"
        '
        'txtLot
        '
        Me.txtLot.Location = New System.Drawing.Point(186, 227)
        Me.txtLot.MaxLength = 15
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.Size(400, 24)
        Me.txtLot.TabIndex = 15
        Me.txtLot.Z_Val_FieldReference = Nothing
        Me.txtLot.Z_Val_MaskEdit = ""
        Me.txtLot.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtLot.Z_Val_Required = False
        Me.txtLot.Z_Val_ShowErrorIcon = False
        Me.txtLot.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtLot.Z_Val_ValidText = Nothing
        Me.txtLot.ZColumnName = "vaccination_lot"
        Me.txtLot.ZControlId = 0
        Me.txtLot.ZDataType = ""
        Me.txtLot.ZIsKey = False
        Me.txtLot.ZNotesMiscKey = False
        Me.txtLot.ZScreenPartId = 0
        Me.txtLot.ZTableName = "patient_vaccinations"
        '
        'txtManufacturerID
        '
        Me.txtManufacturerID.Location = New System.Drawing.Point(186, 195)
        Me.txtManufacturerID.MaxLength = 10
        Me.txtManufacturerID.Name = "txtManufacturerID"
        Me.txtManufacturerID.Size = New System.Drawing.Size(400, 24)
        Me.txtManufacturerID.TabIndex = 13
        Me.txtManufacturerID.Z_Val_FieldReference = Nothing
        Me.txtManufacturerID.Z_Val_MaskEdit = ""
        Me.txtManufacturerID.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtManufacturerID.Z_Val_Required = False
        Me.txtManufacturerID.Z_Val_ShowErrorIcon = False
        Me.txtManufacturerID.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtManufacturerID.Z_Val_ValidText = Nothing
        Me.txtManufacturerID.ZColumnName = "vaccine_manufacturer_id"
        Me.txtManufacturerID.ZControlId = 0
        Me.txtManufacturerID.ZDataType = ""
        Me.txtManufacturerID.ZIsKey = False
        Me.txtManufacturerID.ZNotesMiscKey = False
        Me.txtManufacturerID.ZScreenPartId = 0
        Me.txtManufacturerID.ZTableName = "patient_vaccinations"
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Location = New System.Drawing.Point(186, 163)
        Me.txtManufacturer.MaxLength = 100
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.Size = New System.Drawing.Size(400, 24)
        Me.txtManufacturer.TabIndex = 11
        Me.txtManufacturer.Z_Val_FieldReference = Nothing
        Me.txtManufacturer.Z_Val_MaskEdit = ""
        Me.txtManufacturer.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtManufacturer.Z_Val_Required = False
        Me.txtManufacturer.Z_Val_ShowErrorIcon = False
        Me.txtManufacturer.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtManufacturer.Z_Val_ValidText = Nothing
        Me.txtManufacturer.ZColumnName = "vaccine_manufacturer"
        Me.txtManufacturer.ZControlId = 0
        Me.txtManufacturer.ZDataType = ""
        Me.txtManufacturer.ZIsKey = False
        Me.txtManufacturer.ZNotesMiscKey = False
        Me.txtManufacturer.ZScreenPartId = 0
        Me.txtManufacturer.ZTableName = "patient_vaccinations"
        '
        'txtUnits
        '
        Me.txtUnits.Location = New System.Drawing.Point(186, 99)
        Me.txtUnits.MaxLength = 50
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Size = New System.Drawing.Size(400, 24)
        Me.txtUnits.TabIndex = 7
        Me.txtUnits.Z_Val_FieldReference = Nothing
        Me.txtUnits.Z_Val_MaskEdit = ""
        Me.txtUnits.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtUnits.Z_Val_Required = False
        Me.txtUnits.Z_Val_ShowErrorIcon = False
        Me.txtUnits.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtUnits.Z_Val_ValidText = Nothing
        Me.txtUnits.ZColumnName = "injection_units"
        Me.txtUnits.ZControlId = 0
        Me.txtUnits.ZDataType = ""
        Me.txtUnits.ZIsKey = False
        Me.txtUnits.ZNotesMiscKey = False
        Me.txtUnits.ZScreenPartId = 0
        Me.txtUnits.ZTableName = "patient_vaccinations"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(186, 67)
        Me.txtAmount.MaxLength = 50
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(400, 24)
        Me.txtAmount.TabIndex = 5
        Me.txtAmount.Z_Val_FieldReference = Nothing
        Me.txtAmount.Z_Val_MaskEdit = ""
        Me.txtAmount.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtAmount.Z_Val_Required = False
        Me.txtAmount.Z_Val_ShowErrorIcon = False
        Me.txtAmount.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtAmount.Z_Val_ValidText = Nothing
        Me.txtAmount.ZColumnName = "injection_amount"
        Me.txtAmount.ZControlId = 0
        Me.txtAmount.ZDataType = ""
        Me.txtAmount.ZIsKey = False
        Me.txtAmount.ZNotesMiscKey = False
        Me.txtAmount.ZScreenPartId = 0
        Me.txtAmount.ZTableName = "patient_vaccinations"
        '
        'cmbVaccinations
        '
        Me.cmbVaccinations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVaccinations.Location = New System.Drawing.Point(186, 35)
        Me.cmbVaccinations.Name = "cmbVaccinations"
        Me.cmbVaccinations.Size = New System.Drawing.Size(400, 26)
        Me.cmbVaccinations.TabIndex = 3
        Me.cmbVaccinations.ZColumnName = "vaccine_id"
        Me.cmbVaccinations.ZComboBoxId = 34
        Me.cmbVaccinations.ZControlId = 0
        Me.cmbVaccinations.ZDataType = "Number"
        Me.cmbVaccinations.ZIsKey = False
        Me.cmbVaccinations.ZTableName = ""
        '
        'lblVaccination
        '
        Me.lblVaccination.BackColor = System.Drawing.Color.Transparent
        Me.lblVaccination.Location = New System.Drawing.Point(15, 35)
        Me.lblVaccination.Name = "lblVaccination"
        Me.lblVaccination.Size = New System.Drawing.Size(96, 23)
        Me.lblVaccination.TabIndex = 2
        Me.lblVaccination.Text = "Vaccination:"
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(15, 67)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(88, 23)
        Me.lblAmount.TabIndex = 4
        Me.lblAmount.Text = "Amount:"
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblUnits.Location = New System.Drawing.Point(15, 99)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(88, 23)
        Me.lblUnits.TabIndex = 6
        Me.lblUnits.Text = "Units:"
        '
        'lblManufacturer
        '
        Me.lblManufacturer.BackColor = System.Drawing.Color.Transparent
        Me.lblManufacturer.Location = New System.Drawing.Point(15, 163)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(112, 23)
        Me.lblManufacturer.TabIndex = 10
        Me.lblManufacturer.Text = "Manufacturer:"
        '
        'lblManCode
        '
        Me.lblManCode.BackColor = System.Drawing.Color.Transparent
        Me.lblManCode.Location = New System.Drawing.Point(15, 195)
        Me.lblManCode.Name = "lblManCode"
        Me.lblManCode.Size = New System.Drawing.Size(144, 23)
        Me.lblManCode.TabIndex = 12
        Me.lblManCode.Text = "Manufacturer Code:"
        '
        'lblLot
        '
        Me.lblLot.BackColor = System.Drawing.Color.Transparent
        Me.lblLot.Location = New System.Drawing.Point(15, 227)
        Me.lblLot.Name = "lblLot"
        Me.lblLot.Size = New System.Drawing.Size(48, 23)
        Me.lblLot.TabIndex = 14
        Me.lblLot.Text = "Lot:"
        '
        'lblinjectionSite
        '
        Me.lblinjectionSite.BackColor = System.Drawing.Color.Transparent
        Me.lblinjectionSite.Location = New System.Drawing.Point(15, 259)
        Me.lblinjectionSite.Name = "lblinjectionSite"
        Me.lblinjectionSite.Size = New System.Drawing.Size(112, 23)
        Me.lblinjectionSite.TabIndex = 16
        Me.lblinjectionSite.Text = "Injection Site:"
        '
        'lblinjectionRoute
        '
        Me.lblinjectionRoute.BackColor = System.Drawing.Color.Transparent
        Me.lblinjectionRoute.Location = New System.Drawing.Point(15, 291)
        Me.lblinjectionRoute.Name = "lblinjectionRoute"
        Me.lblinjectionRoute.Size = New System.Drawing.Size(128, 23)
        Me.lblinjectionRoute.TabIndex = 18
        Me.lblinjectionRoute.Text = "Injection Route:"
        '
        'lblBeginTime
        '
        Me.lblBeginTime.BackColor = System.Drawing.Color.Transparent
        Me.lblBeginTime.Location = New System.Drawing.Point(15, 384)
        Me.lblBeginTime.Name = "lblBeginTime"
        Me.lblBeginTime.Size = New System.Drawing.Size(88, 23)
        Me.lblBeginTime.TabIndex = 24
        Me.lblBeginTime.Text = "Start Time:"
        '
        'lblEndTime
        '
        Me.lblEndTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEndTime.Location = New System.Drawing.Point(15, 416)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(88, 23)
        Me.lblEndTime.TabIndex = 27
        Me.lblEndTime.Text = "End Time:"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric12)
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric13)
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric14)
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric3)
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric2)
        Me.TabPage2.Controls.Add(Me.SwButtonGeneric1)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.cmbPublicityCode)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtAdminNotes)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cmbOffice)
        Me.TabPage2.Controls.Add(Me.cmbRefuse)
        Me.TabPage2.Controls.Add(Me.txtPublishedDate)
        Me.TabPage2.Controls.Add(Me.txtPresentedDate)
        Me.TabPage2.Controls.Add(Me.dtpPresentedDT)
        Me.TabPage2.Controls.Add(Me.dtpPublishedDT)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.SwTextBox3)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.SwTextBox2)
        Me.TabPage2.Controls.Add(Me.SwTextBox1)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.cmbAdministeringPv)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.cmbOrderingPv)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.cmbDocument)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.cmbImmunizationInfoSource)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.cmbFinancialClass)
        Me.TabPage2.Controls.Add(Me.SwTextBox10)
        Me.TabPage2.Controls.Add(Me.SwTextBox9)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.cmbCdcObservationIdentifier)
        Me.TabPage2.Controls.Add(Me.txtExpDate)
        Me.TabPage2.Controls.Add(Me.dtpExpDate)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.SwTextBox4)
        Me.TabPage2.Controls.Add(Me.SwTextBox5)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(708, 319)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Page 2"
        '
        'SwButtonGeneric3
        '
        Me.SwButtonGeneric3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric3.Location = New System.Drawing.Point(612, 6)
        Me.SwButtonGeneric3.Name = "SwButtonGeneric3"
        Me.SwButtonGeneric3.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric3.TabIndex = 188
        Me.SwButtonGeneric3.Text = "M"
        Me.SwButtonGeneric3.ZControlId = 0
        '
        'SwButtonGeneric2
        '
        Me.SwButtonGeneric2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric2.Location = New System.Drawing.Point(612, 157)
        Me.SwButtonGeneric2.Name = "SwButtonGeneric2"
        Me.SwButtonGeneric2.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric2.TabIndex = 187
        Me.SwButtonGeneric2.Text = "M"
        Me.SwButtonGeneric2.ZControlId = 0
        '
        'SwButtonGeneric1
        '
        Me.SwButtonGeneric1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric1.Location = New System.Drawing.Point(612, 128)
        Me.SwButtonGeneric1.Name = "SwButtonGeneric1"
        Me.SwButtonGeneric1.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric1.TabIndex = 186
        Me.SwButtonGeneric1.Text = "M"
        Me.SwButtonGeneric1.ZControlId = 0
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(7, 256)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(164, 23)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Publicity Code:"
        '
        'cmbPublicityCode
        '
        Me.cmbPublicityCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPublicityCode.Location = New System.Drawing.Point(235, 253)
        Me.cmbPublicityCode.Name = "cmbPublicityCode"
        Me.cmbPublicityCode.Size = New System.Drawing.Size(371, 26)
        Me.cmbPublicityCode.TabIndex = 17
        Me.cmbPublicityCode.ZColumnName = "reminder_pref"
        Me.cmbPublicityCode.ZComboBoxId = 56
        Me.cmbPublicityCode.ZControlId = 0
        Me.cmbPublicityCode.ZDataType = "Number"
        Me.cmbPublicityCode.ZIsKey = False
        Me.cmbPublicityCode.ZTableName = Nothing
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 526)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 23)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Administration Notes:"
        '
        'txtAdminNotes
        '
        Me.txtAdminNotes.Location = New System.Drawing.Point(235, 535)
        Me.txtAdminNotes.MaxLength = 200
        Me.txtAdminNotes.Multiline = True
        Me.txtAdminNotes.Name = "txtAdminNotes"
        Me.txtAdminNotes.Size = New System.Drawing.Size(373, 32)
        Me.txtAdminNotes.TabIndex = 35
        Me.txtAdminNotes.Z_Val_FieldReference = Nothing
        Me.txtAdminNotes.Z_Val_MaskEdit = ""
        Me.txtAdminNotes.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtAdminNotes.Z_Val_Required = False
        Me.txtAdminNotes.Z_Val_ShowErrorIcon = False
        Me.txtAdminNotes.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtAdminNotes.Z_Val_ValidText = Nothing
        Me.txtAdminNotes.ZColumnName = "administration_notes"
        Me.txtAdminNotes.ZControlId = 0
        Me.txtAdminNotes.ZDataType = ""
        Me.txtAdminNotes.ZIsKey = False
        Me.txtAdminNotes.ZNotesMiscKey = False
        Me.txtAdminNotes.ZScreenPartId = 0
        Me.txtAdminNotes.ZTableName = "patient_vaccinations"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 496)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Office:"
        '
        'cmbOffice
        '
        Me.cmbOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffice.Location = New System.Drawing.Point(235, 503)
        Me.cmbOffice.Name = "cmbOffice"
        Me.cmbOffice.Size = New System.Drawing.Size(373, 26)
        Me.cmbOffice.TabIndex = 33
        Me.cmbOffice.ZColumnName = "office_id"
        Me.cmbOffice.ZComboBoxId = 6
        Me.cmbOffice.ZControlId = 0
        Me.cmbOffice.ZDataType = "Number"
        Me.cmbOffice.ZIsKey = False
        Me.cmbOffice.ZTableName = Nothing
        '
        'cmbRefuse
        '
        Me.cmbRefuse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRefuse.Location = New System.Drawing.Point(235, 37)
        Me.cmbRefuse.Name = "cmbRefuse"
        Me.cmbRefuse.Size = New System.Drawing.Size(371, 26)
        Me.cmbRefuse.TabIndex = 3
        Me.cmbRefuse.ZColumnName = "refusal_codeset_id"
        Me.cmbRefuse.ZComboBoxId = 59
        Me.cmbRefuse.ZControlId = 0
        Me.cmbRefuse.ZDataType = "Number"
        Me.cmbRefuse.ZIsKey = False
        Me.cmbRefuse.ZTableName = ""
        '
        'txtPublishedDate
        '
        Me.txtPublishedDate.Location = New System.Drawing.Point(212, 134)
        Me.txtPublishedDate.MaxLength = 50
        Me.txtPublishedDate.Name = "txtPublishedDate"
        Me.txtPublishedDate.Size = New System.Drawing.Size(16, 24)
        Me.txtPublishedDate.TabIndex = 185
        Me.txtPublishedDate.Visible = False
        Me.txtPublishedDate.Z_Val_FieldReference = Nothing
        Me.txtPublishedDate.Z_Val_MaskEdit = ""
        Me.txtPublishedDate.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtPublishedDate.Z_Val_Required = False
        Me.txtPublishedDate.Z_Val_ShowErrorIcon = False
        Me.txtPublishedDate.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtPublishedDate.Z_Val_ValidText = Nothing
        Me.txtPublishedDate.ZColumnName = "statement_published_date"
        Me.txtPublishedDate.ZControlId = 0
        Me.txtPublishedDate.ZDataType = ""
        Me.txtPublishedDate.ZIsKey = False
        Me.txtPublishedDate.ZNotesMiscKey = False
        Me.txtPublishedDate.ZScreenPartId = 0
        Me.txtPublishedDate.ZTableName = "patient_vaccinations"
        '
        'txtPresentedDate
        '
        Me.txtPresentedDate.Location = New System.Drawing.Point(212, 166)
        Me.txtPresentedDate.MaxLength = 50
        Me.txtPresentedDate.Name = "txtPresentedDate"
        Me.txtPresentedDate.Size = New System.Drawing.Size(16, 24)
        Me.txtPresentedDate.TabIndex = 184
        Me.txtPresentedDate.Visible = False
        Me.txtPresentedDate.Z_Val_FieldReference = Nothing
        Me.txtPresentedDate.Z_Val_MaskEdit = ""
        Me.txtPresentedDate.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtPresentedDate.Z_Val_Required = False
        Me.txtPresentedDate.Z_Val_ShowErrorIcon = False
        Me.txtPresentedDate.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtPresentedDate.Z_Val_ValidText = Nothing
        Me.txtPresentedDate.ZColumnName = "statement_presentation_date"
        Me.txtPresentedDate.ZControlId = 0
        Me.txtPresentedDate.ZDataType = ""
        Me.txtPresentedDate.ZIsKey = False
        Me.txtPresentedDate.ZNotesMiscKey = False
        Me.txtPresentedDate.ZScreenPartId = 0
        Me.txtPresentedDate.ZTableName = "patient_vaccinations"
        '
        'dtpPresentedDT
        '
        Me.dtpPresentedDT.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpPresentedDT.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpPresentedDT.EmptyAsNull = True
        Me.dtpPresentedDT.Location = New System.Drawing.Point(235, 159)
        Me.dtpPresentedDT.Name = "dtpPresentedDT"
        Me.dtpPresentedDT.Size = New System.Drawing.Size(371, 20)
        Me.dtpPresentedDT.TabIndex = 11
        Me.dtpPresentedDT.Tag = Nothing
        Me.dtpPresentedDT.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpPresentedDT.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'dtpPublishedDT
        '
        Me.dtpPublishedDT.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpPublishedDT.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpPublishedDT.EmptyAsNull = True
        Me.dtpPublishedDT.Location = New System.Drawing.Point(235, 129)
        Me.dtpPublishedDT.Name = "dtpPublishedDT"
        Me.dtpPublishedDT.Size = New System.Drawing.Size(371, 20)
        Me.dtpPublishedDT.TabIndex = 9
        Me.dtpPublishedDT.Tag = Nothing
        Me.dtpPublishedDT.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpPublishedDT.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(6, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 32)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Statement Published Date:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(6, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(225, 19)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Statement Presentation Date:"
        '
        'SwTextBox3
        '
        Me.SwTextBox3.Location = New System.Drawing.Point(235, 473)
        Me.SwTextBox3.MaxLength = 20
        Me.SwTextBox3.Name = "SwTextBox3"
        Me.SwTextBox3.Size = New System.Drawing.Size(373, 24)
        Me.SwTextBox3.TabIndex = 31
        Me.SwTextBox3.Text = "NIST-AA-1"
        Me.SwTextBox3.Z_Val_FieldReference = Nothing
        Me.SwTextBox3.Z_Val_MaskEdit = ""
        Me.SwTextBox3.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox3.Z_Val_Required = False
        Me.SwTextBox3.Z_Val_ShowErrorIcon = False
        Me.SwTextBox3.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox3.Z_Val_ValidText = Nothing
        Me.SwTextBox3.ZColumnName = "entering_pr_authority"
        Me.SwTextBox3.ZControlId = 0
        Me.SwTextBox3.ZDataType = ""
        Me.SwTextBox3.ZIsKey = False
        Me.SwTextBox3.ZNotesMiscKey = False
        Me.SwTextBox3.ZScreenPartId = 0
        Me.SwTextBox3.ZTableName = "patient_vaccinations"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(6, 466)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(225, 23)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Entering Prov.  Authority"
        '
        'SwTextBox2
        '
        Me.SwTextBox2.Location = New System.Drawing.Point(235, 443)
        Me.SwTextBox2.MaxLength = 20
        Me.SwTextBox2.Name = "SwTextBox2"
        Me.SwTextBox2.Size = New System.Drawing.Size(373, 24)
        Me.SwTextBox2.TabIndex = 29
        Me.SwTextBox2.Text = "NIST-AA-1"
        Me.SwTextBox2.Z_Val_FieldReference = Nothing
        Me.SwTextBox2.Z_Val_MaskEdit = ""
        Me.SwTextBox2.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox2.Z_Val_Required = False
        Me.SwTextBox2.Z_Val_ShowErrorIcon = False
        Me.SwTextBox2.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox2.Z_Val_ValidText = Nothing
        Me.SwTextBox2.ZColumnName = "administering_pr_authority"
        Me.SwTextBox2.ZControlId = 0
        Me.SwTextBox2.ZDataType = ""
        Me.SwTextBox2.ZIsKey = False
        Me.SwTextBox2.ZNotesMiscKey = False
        Me.SwTextBox2.ZScreenPartId = 0
        Me.SwTextBox2.ZTableName = "patient_vaccinations"
        '
        'SwTextBox1
        '
        Me.SwTextBox1.Location = New System.Drawing.Point(235, 413)
        Me.SwTextBox1.MaxLength = 20
        Me.SwTextBox1.Name = "SwTextBox1"
        Me.SwTextBox1.Size = New System.Drawing.Size(373, 24)
        Me.SwTextBox1.TabIndex = 27
        Me.SwTextBox1.Text = "NIST-AA-1"
        Me.SwTextBox1.Z_Val_FieldReference = Nothing
        Me.SwTextBox1.Z_Val_MaskEdit = ""
        Me.SwTextBox1.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox1.Z_Val_Required = False
        Me.SwTextBox1.Z_Val_ShowErrorIcon = False
        Me.SwTextBox1.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox1.Z_Val_ValidText = Nothing
        Me.SwTextBox1.ZColumnName = "ordering_pr_authority"
        Me.SwTextBox1.ZControlId = 0
        Me.SwTextBox1.ZDataType = ""
        Me.SwTextBox1.ZIsKey = False
        Me.SwTextBox1.ZNotesMiscKey = False
        Me.SwTextBox1.ZScreenPartId = 0
        Me.SwTextBox1.ZTableName = "patient_vaccinations"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(6, 436)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(225, 23)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Administering Prov.  Authority"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(6, 406)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(225, 23)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Ordering Prov.  Authority"
        '
        'cmbAdministeringPv
        '
        Me.cmbAdministeringPv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdministeringPv.Location = New System.Drawing.Point(235, 381)
        Me.cmbAdministeringPv.Name = "cmbAdministeringPv"
        Me.cmbAdministeringPv.Size = New System.Drawing.Size(371, 26)
        Me.cmbAdministeringPv.TabIndex = 25
        Me.cmbAdministeringPv.ZColumnName = "administering_provider_id"
        Me.cmbAdministeringPv.ZComboBoxId = 5
        Me.cmbAdministeringPv.ZControlId = 0
        Me.cmbAdministeringPv.ZDataType = "Number"
        Me.cmbAdministeringPv.ZIsKey = False
        Me.cmbAdministeringPv.ZTableName = Nothing
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(6, 376)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(225, 23)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Administering Provider:"
        '
        'cmbOrderingPv
        '
        Me.cmbOrderingPv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderingPv.Location = New System.Drawing.Point(235, 349)
        Me.cmbOrderingPv.Name = "cmbOrderingPv"
        Me.cmbOrderingPv.Size = New System.Drawing.Size(371, 26)
        Me.cmbOrderingPv.TabIndex = 23
        Me.cmbOrderingPv.ZColumnName = "provider_id"
        Me.cmbOrderingPv.ZComboBoxId = 5
        Me.cmbOrderingPv.ZControlId = 0
        Me.cmbOrderingPv.ZDataType = "Number"
        Me.cmbOrderingPv.ZIsKey = False
        Me.cmbOrderingPv.ZTableName = Nothing
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(6, 346)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(225, 23)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Ordering Provider:"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(6, 316)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(225, 23)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Document:"
        '
        'cmbDocument
        '
        Me.cmbDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocument.Location = New System.Drawing.Point(235, 317)
        Me.cmbDocument.Name = "cmbDocument"
        Me.cmbDocument.Size = New System.Drawing.Size(371, 26)
        Me.cmbDocument.TabIndex = 21
        Me.cmbDocument.ZColumnName = "vis_barcodes_id"
        Me.cmbDocument.ZComboBoxId = 58
        Me.cmbDocument.ZControlId = 0
        Me.cmbDocument.ZDataType = "Number"
        Me.cmbDocument.ZIsKey = False
        Me.cmbDocument.ZTableName = ""
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(6, 286)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(225, 23)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Immunization Info Source:"
        '
        'cmbImmunizationInfoSource
        '
        Me.cmbImmunizationInfoSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImmunizationInfoSource.Location = New System.Drawing.Point(235, 285)
        Me.cmbImmunizationInfoSource.Name = "cmbImmunizationInfoSource"
        Me.cmbImmunizationInfoSource.Size = New System.Drawing.Size(371, 26)
        Me.cmbImmunizationInfoSource.TabIndex = 19
        Me.cmbImmunizationInfoSource.ZColumnName = "immunization_information_source_id"
        Me.cmbImmunizationInfoSource.ZComboBoxId = 57
        Me.cmbImmunizationInfoSource.ZControlId = 0
        Me.cmbImmunizationInfoSource.ZDataType = "Number"
        Me.cmbImmunizationInfoSource.ZIsKey = False
        Me.cmbImmunizationInfoSource.ZTableName = ""
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(6, 226)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(225, 23)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Financial Class:"
        '
        'cmbFinancialClass
        '
        Me.cmbFinancialClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFinancialClass.Location = New System.Drawing.Point(235, 221)
        Me.cmbFinancialClass.Name = "cmbFinancialClass"
        Me.cmbFinancialClass.Size = New System.Drawing.Size(371, 26)
        Me.cmbFinancialClass.TabIndex = 15
        Me.cmbFinancialClass.ZColumnName = "financial_class"
        Me.cmbFinancialClass.ZComboBoxId = 55
        Me.cmbFinancialClass.ZControlId = 0
        Me.cmbFinancialClass.ZDataType = "Number"
        Me.cmbFinancialClass.ZIsKey = False
        Me.cmbFinancialClass.ZTableName = ""
        '
        'SwTextBox10
        '
        Me.SwTextBox10.Location = New System.Drawing.Point(612, 252)
        Me.SwTextBox10.MaxLength = 50
        Me.SwTextBox10.Name = "SwTextBox10"
        Me.SwTextBox10.Size = New System.Drawing.Size(10, 24)
        Me.SwTextBox10.TabIndex = 154
        Me.SwTextBox10.Visible = False
        Me.SwTextBox10.Z_Val_FieldReference = Nothing
        Me.SwTextBox10.Z_Val_MaskEdit = ""
        Me.SwTextBox10.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox10.Z_Val_Required = False
        Me.SwTextBox10.Z_Val_ShowErrorIcon = False
        Me.SwTextBox10.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox10.Z_Val_ValidText = Nothing
        Me.SwTextBox10.ZColumnName = "publicity_code_effective_date"
        Me.SwTextBox10.ZControlId = 0
        Me.SwTextBox10.ZDataType = ""
        Me.SwTextBox10.ZIsKey = False
        Me.SwTextBox10.ZNotesMiscKey = False
        Me.SwTextBox10.ZScreenPartId = 0
        Me.SwTextBox10.ZTableName = "patient_vaccinations"
        '
        'SwTextBox9
        '
        Me.SwTextBox9.Location = New System.Drawing.Point(612, 222)
        Me.SwTextBox9.MaxLength = 50
        Me.SwTextBox9.Name = "SwTextBox9"
        Me.SwTextBox9.Size = New System.Drawing.Size(10, 24)
        Me.SwTextBox9.TabIndex = 152
        Me.SwTextBox9.Visible = False
        Me.SwTextBox9.Z_Val_FieldReference = Nothing
        Me.SwTextBox9.Z_Val_MaskEdit = ""
        Me.SwTextBox9.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox9.Z_Val_Required = False
        Me.SwTextBox9.Z_Val_ShowErrorIcon = False
        Me.SwTextBox9.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox9.Z_Val_ValidText = Nothing
        Me.SwTextBox9.ZColumnName = "immunization_registry_status_effective_date"
        Me.SwTextBox9.ZControlId = 0
        Me.SwTextBox9.ZDataType = ""
        Me.SwTextBox9.ZIsKey = False
        Me.SwTextBox9.ZNotesMiscKey = False
        Me.SwTextBox9.ZScreenPartId = 0
        Me.SwTextBox9.ZTableName = "patient_vaccinations"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(6, 196)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(225, 23)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "CDC Object Identifier:"
        '
        'cmbCdcObservationIdentifier
        '
        Me.cmbCdcObservationIdentifier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCdcObservationIdentifier.Location = New System.Drawing.Point(235, 189)
        Me.cmbCdcObservationIdentifier.Name = "cmbCdcObservationIdentifier"
        Me.cmbCdcObservationIdentifier.Size = New System.Drawing.Size(371, 26)
        Me.cmbCdcObservationIdentifier.TabIndex = 13
        Me.cmbCdcObservationIdentifier.ZColumnName = ""
        Me.cmbCdcObservationIdentifier.ZComboBoxId = 51
        Me.cmbCdcObservationIdentifier.ZControlId = 0
        Me.cmbCdcObservationIdentifier.ZDataType = ""
        Me.cmbCdcObservationIdentifier.ZIsKey = False
        Me.cmbCdcObservationIdentifier.ZTableName = ""
        '
        'txtExpDate
        '
        Me.txtExpDate.Location = New System.Drawing.Point(213, 7)
        Me.txtExpDate.MaxLength = 50
        Me.txtExpDate.Name = "txtExpDate"
        Me.txtExpDate.Size = New System.Drawing.Size(16, 24)
        Me.txtExpDate.TabIndex = 123
        Me.txtExpDate.Visible = False
        Me.txtExpDate.Z_Val_FieldReference = Nothing
        Me.txtExpDate.Z_Val_MaskEdit = ""
        Me.txtExpDate.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.txtExpDate.Z_Val_Required = False
        Me.txtExpDate.Z_Val_ShowErrorIcon = False
        Me.txtExpDate.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.txtExpDate.Z_Val_ValidText = Nothing
        Me.txtExpDate.ZColumnName = "substance_expiration_date"
        Me.txtExpDate.ZControlId = 0
        Me.txtExpDate.ZDataType = ""
        Me.txtExpDate.ZIsKey = False
        Me.txtExpDate.ZNotesMiscKey = False
        Me.txtExpDate.ZScreenPartId = 0
        Me.txtExpDate.ZTableName = "patient_vaccinations"
        '
        'dtpExpDate
        '
        Me.dtpExpDate.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpExpDate.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpExpDate.EmptyAsNull = True
        Me.dtpExpDate.Location = New System.Drawing.Point(235, 7)
        Me.dtpExpDate.Name = "dtpExpDate"
        Me.dtpExpDate.Size = New System.Drawing.Size(371, 20)
        Me.dtpExpDate.TabIndex = 1
        Me.dtpExpDate.Tag = Nothing
        Me.dtpExpDate.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        Me.dtpExpDate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Substance Expiration Date:"
        '
        'SwTextBox4
        '
        Me.SwTextBox4.Location = New System.Drawing.Point(235, 99)
        Me.SwTextBox4.MaxLength = 50
        Me.SwTextBox4.Name = "SwTextBox4"
        Me.SwTextBox4.Size = New System.Drawing.Size(373, 24)
        Me.SwTextBox4.TabIndex = 7
        Me.SwTextBox4.Text = "1"
        Me.SwTextBox4.Z_Val_FieldReference = Nothing
        Me.SwTextBox4.Z_Val_MaskEdit = ""
        Me.SwTextBox4.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox4.Z_Val_Required = False
        Me.SwTextBox4.Z_Val_ShowErrorIcon = False
        Me.SwTextBox4.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox4.Z_Val_ValidText = Nothing
        Me.SwTextBox4.ZColumnName = "vaccine_type"
        Me.SwTextBox4.ZControlId = 0
        Me.SwTextBox4.ZDataType = ""
        Me.SwTextBox4.ZIsKey = False
        Me.SwTextBox4.ZNotesMiscKey = False
        Me.SwTextBox4.ZScreenPartId = 0
        Me.SwTextBox4.ZTableName = "patient_vaccinations"
        '
        'SwTextBox5
        '
        Me.SwTextBox5.Location = New System.Drawing.Point(235, 69)
        Me.SwTextBox5.MaxLength = 50
        Me.SwTextBox5.Name = "SwTextBox5"
        Me.SwTextBox5.Size = New System.Drawing.Size(373, 24)
        Me.SwTextBox5.TabIndex = 5
        Me.SwTextBox5.Text = "Vaccine funding program eligibility category"
        Me.SwTextBox5.Z_Val_FieldReference = Nothing
        Me.SwTextBox5.Z_Val_MaskEdit = ""
        Me.SwTextBox5.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoPattern
        Me.SwTextBox5.Z_Val_Required = False
        Me.SwTextBox5.Z_Val_ShowErrorIcon = False
        Me.SwTextBox5.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.LostFocus
        Me.SwTextBox5.Z_Val_ValidText = Nothing
        Me.SwTextBox5.ZColumnName = "funding_eligibility_category"
        Me.SwTextBox5.ZControlId = 0
        Me.SwTextBox5.ZDataType = ""
        Me.SwTextBox5.ZIsKey = False
        Me.SwTextBox5.ZNotesMiscKey = False
        Me.SwTextBox5.ZScreenPartId = 0
        Me.SwTextBox5.ZTableName = "patient_vaccinations"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(6, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(254, 23)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Subs/Treatment Refusal Reason:"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(6, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(214, 23)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Funding Eligibility Category:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(165, 23)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Vaccine Type:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.btnRemovePublication)
        Me.TabPage3.Controls.Add(Me.btnAddPublication)
        Me.TabPage3.Controls.Add(Me.fgPublicationPresented)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(708, 319)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Publications"
        '
        'btnRemovePublication
        '
        Me.btnRemovePublication.Location = New System.Drawing.Point(573, 6)
        Me.btnRemovePublication.Name = "btnRemovePublication"
        Me.btnRemovePublication.Size = New System.Drawing.Size(100, 47)
        Me.btnRemovePublication.TabIndex = 2
        Me.btnRemovePublication.Text = "Remove"
        Me.btnRemovePublication.UseVisualStyleBackColor = True
        '
        'btnAddPublication
        '
        Me.btnAddPublication.Location = New System.Drawing.Point(6, 6)
        Me.btnAddPublication.Name = "btnAddPublication"
        Me.btnAddPublication.Size = New System.Drawing.Size(100, 47)
        Me.btnAddPublication.TabIndex = 1
        Me.btnAddPublication.Text = "Add"
        Me.btnAddPublication.UseVisualStyleBackColor = True
        Me.btnAddPublication.Visible = False
        '
        'fgPublicationPresented
        '
        Me.fgPublicationPresented.ColumnInfo = resources.GetString("fgPublicationPresented.ColumnInfo")
        Me.fgPublicationPresented.ExtendLastCol = True
        Me.fgPublicationPresented.Location = New System.Drawing.Point(3, 59)
        Me.fgPublicationPresented.Name = "fgPublicationPresented"
        Me.fgPublicationPresented.Rows.DefaultSize = 23
        Me.fgPublicationPresented.Size = New System.Drawing.Size(670, 264)
        Me.fgPublicationPresented.StyleInfo = resources.GetString("fgPublicationPresented.StyleInfo")
        Me.fgPublicationPresented.TabIndex = 0
        '
        'fgErrors
        '
        Me.fgErrors.AllowEditing = False
        Me.fgErrors.ColumnInfo = resources.GetString("fgErrors.ColumnInfo")
        Me.fgErrors.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fgErrors.ExtendLastCol = True
        Me.fgErrors.Location = New System.Drawing.Point(80, 392)
        Me.fgErrors.Name = "fgErrors"
        Me.fgErrors.Rows.Count = 1
        Me.fgErrors.Rows.DefaultSize = 23
        Me.fgErrors.Size = New System.Drawing.Size(716, 99)
        Me.fgErrors.StyleInfo = resources.GetString("fgErrors.StyleInfo")
        Me.fgErrors.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(81, 366)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 23)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Mistakes"
        '
        'btnMark
        '
        Me.btnMark.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMark.Location = New System.Drawing.Point(8, 415)
        Me.btnMark.Name = "btnMark"
        Me.btnMark.Size = New System.Drawing.Size(64, 64)
        Me.btnMark.TabIndex = 0
        Me.btnMark.Text = "Mark Word as Error"
        Me.btnMark.ZControlId = 0
        '
        'SwButtonGeneric8
        '
        Me.SwButtonGeneric8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric8.Location = New System.Drawing.Point(625, 568)
        Me.SwButtonGeneric8.Name = "SwButtonGeneric8"
        Me.SwButtonGeneric8.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric8.TabIndex = 118
        Me.SwButtonGeneric8.Text = "C"
        Me.SwButtonGeneric8.ZControlId = 0
        '
        'SwButtonGeneric9
        '
        Me.SwButtonGeneric9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric9.Location = New System.Drawing.Point(625, 597)
        Me.SwButtonGeneric9.Name = "SwButtonGeneric9"
        Me.SwButtonGeneric9.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric9.TabIndex = 119
        Me.SwButtonGeneric9.Text = "C"
        Me.SwButtonGeneric9.ZControlId = 0
        '
        'SwButtonGeneric10
        '
        Me.SwButtonGeneric10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric10.Location = New System.Drawing.Point(625, 413)
        Me.SwButtonGeneric10.Name = "SwButtonGeneric10"
        Me.SwButtonGeneric10.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric10.TabIndex = 117
        Me.SwButtonGeneric10.Text = "C"
        Me.SwButtonGeneric10.ZControlId = 0
        '
        'SwButtonGeneric11
        '
        Me.SwButtonGeneric11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric11.Location = New System.Drawing.Point(625, 382)
        Me.SwButtonGeneric11.Name = "SwButtonGeneric11"
        Me.SwButtonGeneric11.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric11.TabIndex = 116
        Me.SwButtonGeneric11.Text = "C"
        Me.SwButtonGeneric11.ZControlId = 0
        '
        'SwButtonGeneric12
        '
        Me.SwButtonGeneric12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric12.Location = New System.Drawing.Point(644, 6)
        Me.SwButtonGeneric12.Name = "SwButtonGeneric12"
        Me.SwButtonGeneric12.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric12.TabIndex = 191
        Me.SwButtonGeneric12.Text = "C"
        Me.SwButtonGeneric12.ZControlId = 0
        '
        'SwButtonGeneric13
        '
        Me.SwButtonGeneric13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric13.Location = New System.Drawing.Point(644, 157)
        Me.SwButtonGeneric13.Name = "SwButtonGeneric13"
        Me.SwButtonGeneric13.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric13.TabIndex = 190
        Me.SwButtonGeneric13.Text = "C"
        Me.SwButtonGeneric13.ZControlId = 0
        '
        'SwButtonGeneric14
        '
        Me.SwButtonGeneric14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SwButtonGeneric14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwButtonGeneric14.Location = New System.Drawing.Point(644, 128)
        Me.SwButtonGeneric14.Name = "SwButtonGeneric14"
        Me.SwButtonGeneric14.Size = New System.Drawing.Size(26, 26)
        Me.SwButtonGeneric14.TabIndex = 189
        Me.SwButtonGeneric14.Text = "C"
        Me.SwButtonGeneric14.ZControlId = 0
        '
        'PatientVaccinationsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(796, 491)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.fgErrors)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "PatientVaccinationsEdit"
        Me.Text = "Patient Vaccinations"
        Me.ZTableName = "patient_vaccinations"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.fgErrors, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dtpRegStatDt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpPubEffctDt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dtpPresentedDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpPublishedDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.fgPublicationPresented, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgErrors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
