Partial Class PatientLabResultsDetails
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel8 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel9 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel10 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel12 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel13 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel14 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel15 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOOtherDesignation = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPOAddress = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPOIdentifier = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPOCity = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPOState = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPOZip = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatFirstName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatMiddleName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatLastName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatRaceAlt = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatIdentifier = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtPatSuffix = New Melralin.Solutions.swWindowControls.swTextBox
        Me.TabControl1 = New Melralin.Solutions.swWindowControls.swTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtPatIdentifierType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel22 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel21 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel20 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel18 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel17 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatRace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel16 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatGender = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel11 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPatDateofBirth = New Melralin.Solutions.swWindowControls.swTextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SwLabel69 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel53 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel52 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPgUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel40 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPgUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel41 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPgNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel42 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPgNumberIdent = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel43 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdFoUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel23 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdFoUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel37 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdFoNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel38 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdFoNumberIdent = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel39 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdSpecimenAction = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel36 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPoUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel24 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPoUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel25 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPoNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel26 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel27 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdObsStart = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtOrdRelevantInfo = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtOrdPlacerNumber = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel28 = New Melralin.Solutions.swWindowControls.swLabel
        Me.lblOrdPlacerNumber = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdReportDt = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel30 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdFillerNumber = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel31 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdPoNumberIdent = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel32 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdGroupNumber = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel33 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOrdResultStatus = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtOrdObsEnd = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel34 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel35 = New Melralin.Solutions.swWindowControls.swLabel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtPOCounty = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel70 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirFirstName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel29 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirIdentifierType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.lblIdentifierType = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel58 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel59 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel63 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirSuffix = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtDirPrefix = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel64 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel65 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirMiddle = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel66 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirIdentifier = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel67 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtDirLastName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel68 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOIndentifierType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel19 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPONamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel47 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel45 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOCountry = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel46 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel44 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtPOName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.txtOPFirstName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel62 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPIdentifierType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel61 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPNameType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel48 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPUniversalType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel49 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPUniversalId = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel50 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPNamespace = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel51 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPSuffix = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtOPPrefix = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel54 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel55 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPMiddle = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel56 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPIdentifier = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel57 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtOPLastName = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel60 = New Melralin.Solutions.swWindowControls.swLabel
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.txtComment = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel71 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 514)
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(5, 203)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(136, 24)
        Me.SwLabel2.TabIndex = 40
        Me.SwLabel2.Text = "Other Designation:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(5, 8)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(136, 23)
        Me.SwLabel4.TabIndex = 43
        Me.SwLabel4.Text = "Identifier:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(276, 137)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(72, 23)
        Me.SwLabel5.TabIndex = 44
        Me.SwLabel5.Text = "Zip Code:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(5, 137)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(149, 23)
        Me.SwLabel6.TabIndex = 45
        Me.SwLabel6.Text = "State:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Location = New System.Drawing.Point(5, 105)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(137, 23)
        Me.SwLabel7.TabIndex = 46
        Me.SwLabel7.Text = "City:"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel7.ZControlId = 0
        '
        'SwLabel8
        '
        Me.SwLabel8.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel8.Location = New System.Drawing.Point(5, 73)
        Me.SwLabel8.Name = "SwLabel8"
        Me.SwLabel8.Size = New System.Drawing.Size(137, 23)
        Me.SwLabel8.TabIndex = 47
        Me.SwLabel8.Text = "Street:"
        Me.SwLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel8.ZControlId = 0
        '
        'SwLabel9
        '
        Me.SwLabel9.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel9.Location = New System.Drawing.Point(6, 268)
        Me.SwLabel9.Name = "SwLabel9"
        Me.SwLabel9.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel9.TabIndex = 48
        Me.SwLabel9.Text = "Identifier:"
        Me.SwLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel9.ZControlId = 0
        '
        'SwLabel10
        '
        Me.SwLabel10.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel10.Location = New System.Drawing.Point(6, 236)
        Me.SwLabel10.Name = "SwLabel10"
        Me.SwLabel10.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel10.TabIndex = 49
        Me.SwLabel10.Text = "Race (alternative):"
        Me.SwLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel10.ZControlId = 0
        '
        'SwLabel12
        '
        Me.SwLabel12.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel12.Location = New System.Drawing.Point(6, 108)
        Me.SwLabel12.Name = "SwLabel12"
        Me.SwLabel12.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel12.TabIndex = 51
        Me.SwLabel12.Text = "Suffix:"
        Me.SwLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel12.ZControlId = 0
        '
        'SwLabel13
        '
        Me.SwLabel13.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel13.Location = New System.Drawing.Point(6, 76)
        Me.SwLabel13.Name = "SwLabel13"
        Me.SwLabel13.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel13.TabIndex = 52
        Me.SwLabel13.Text = "Last Name:"
        Me.SwLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel13.ZControlId = 0
        '
        'SwLabel14
        '
        Me.SwLabel14.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel14.Location = New System.Drawing.Point(6, 44)
        Me.SwLabel14.Name = "SwLabel14"
        Me.SwLabel14.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel14.TabIndex = 53
        Me.SwLabel14.Text = "Middle Name:"
        Me.SwLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel14.ZControlId = 0
        '
        'SwLabel15
        '
        Me.SwLabel15.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel15.Location = New System.Drawing.Point(6, 12)
        Me.SwLabel15.Name = "SwLabel15"
        Me.SwLabel15.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel15.TabIndex = 54
        Me.SwLabel15.Text = "First Name:"
        Me.SwLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel15.ZControlId = 0
        '
        'txtPOOtherDesignation
        '
        Me.txtPOOtherDesignation.BackColor = System.Drawing.Color.White
        Me.txtPOOtherDesignation.Location = New System.Drawing.Point(156, 203)
        Me.txtPOOtherDesignation.Name = "txtPOOtherDesignation"
        Me.txtPOOtherDesignation.ReadOnly = True
        Me.txtPOOtherDesignation.Size = New System.Drawing.Size(298, 24)
        Me.txtPOOtherDesignation.TabIndex = 59
        Me.txtPOOtherDesignation.Z_Val_FieldReference = Nothing
        Me.txtPOOtherDesignation.Z_Val_MaskEdit = ""
        Me.txtPOOtherDesignation.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOOtherDesignation.Z_Val_Required = False
        Me.txtPOOtherDesignation.Z_Val_ShowErrorIcon = False
        Me.txtPOOtherDesignation.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOOtherDesignation.Z_Val_ValidText = Nothing
        Me.txtPOOtherDesignation.ZColumnName = "first_name"
        Me.txtPOOtherDesignation.ZControlId = 0
        Me.txtPOOtherDesignation.ZDataType = Nothing
        Me.txtPOOtherDesignation.ZIsKey = False
        Me.txtPOOtherDesignation.ZNotesMiscKey = False
        Me.txtPOOtherDesignation.ZScreenPartId = 0
        Me.txtPOOtherDesignation.ZTableName = Nothing
        '
        'txtPOAddress
        '
        Me.txtPOAddress.BackColor = System.Drawing.Color.White
        Me.txtPOAddress.Location = New System.Drawing.Point(156, 73)
        Me.txtPOAddress.Name = "txtPOAddress"
        Me.txtPOAddress.ReadOnly = True
        Me.txtPOAddress.Size = New System.Drawing.Size(296, 24)
        Me.txtPOAddress.TabIndex = 60
        Me.txtPOAddress.Z_Val_FieldReference = Nothing
        Me.txtPOAddress.Z_Val_MaskEdit = ""
        Me.txtPOAddress.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOAddress.Z_Val_Required = False
        Me.txtPOAddress.Z_Val_ShowErrorIcon = False
        Me.txtPOAddress.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOAddress.Z_Val_ValidText = Nothing
        Me.txtPOAddress.ZColumnName = "first_name"
        Me.txtPOAddress.ZControlId = 0
        Me.txtPOAddress.ZDataType = Nothing
        Me.txtPOAddress.ZIsKey = False
        Me.txtPOAddress.ZNotesMiscKey = False
        Me.txtPOAddress.ZScreenPartId = 0
        Me.txtPOAddress.ZTableName = Nothing
        '
        'txtPOIdentifier
        '
        Me.txtPOIdentifier.BackColor = System.Drawing.Color.White
        Me.txtPOIdentifier.Location = New System.Drawing.Point(156, 8)
        Me.txtPOIdentifier.Name = "txtPOIdentifier"
        Me.txtPOIdentifier.ReadOnly = True
        Me.txtPOIdentifier.Size = New System.Drawing.Size(296, 24)
        Me.txtPOIdentifier.TabIndex = 61
        Me.txtPOIdentifier.Z_Val_FieldReference = Nothing
        Me.txtPOIdentifier.Z_Val_MaskEdit = ""
        Me.txtPOIdentifier.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOIdentifier.Z_Val_Required = False
        Me.txtPOIdentifier.Z_Val_ShowErrorIcon = False
        Me.txtPOIdentifier.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOIdentifier.Z_Val_ValidText = Nothing
        Me.txtPOIdentifier.ZColumnName = "first_name"
        Me.txtPOIdentifier.ZControlId = 0
        Me.txtPOIdentifier.ZDataType = Nothing
        Me.txtPOIdentifier.ZIsKey = False
        Me.txtPOIdentifier.ZNotesMiscKey = False
        Me.txtPOIdentifier.ZScreenPartId = 0
        Me.txtPOIdentifier.ZTableName = Nothing
        '
        'txtPOCity
        '
        Me.txtPOCity.BackColor = System.Drawing.Color.White
        Me.txtPOCity.Location = New System.Drawing.Point(156, 105)
        Me.txtPOCity.Name = "txtPOCity"
        Me.txtPOCity.ReadOnly = True
        Me.txtPOCity.Size = New System.Drawing.Size(296, 24)
        Me.txtPOCity.TabIndex = 63
        Me.txtPOCity.Z_Val_FieldReference = Nothing
        Me.txtPOCity.Z_Val_MaskEdit = ""
        Me.txtPOCity.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOCity.Z_Val_Required = False
        Me.txtPOCity.Z_Val_ShowErrorIcon = False
        Me.txtPOCity.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOCity.Z_Val_ValidText = Nothing
        Me.txtPOCity.ZColumnName = "first_name"
        Me.txtPOCity.ZControlId = 0
        Me.txtPOCity.ZDataType = Nothing
        Me.txtPOCity.ZIsKey = False
        Me.txtPOCity.ZNotesMiscKey = False
        Me.txtPOCity.ZScreenPartId = 0
        Me.txtPOCity.ZTableName = Nothing
        '
        'txtPOState
        '
        Me.txtPOState.BackColor = System.Drawing.Color.White
        Me.txtPOState.Location = New System.Drawing.Point(156, 137)
        Me.txtPOState.Name = "txtPOState"
        Me.txtPOState.ReadOnly = True
        Me.txtPOState.Size = New System.Drawing.Size(66, 24)
        Me.txtPOState.TabIndex = 64
        Me.txtPOState.Z_Val_FieldReference = Nothing
        Me.txtPOState.Z_Val_MaskEdit = ""
        Me.txtPOState.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOState.Z_Val_Required = False
        Me.txtPOState.Z_Val_ShowErrorIcon = False
        Me.txtPOState.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOState.Z_Val_ValidText = Nothing
        Me.txtPOState.ZColumnName = "first_name"
        Me.txtPOState.ZControlId = 0
        Me.txtPOState.ZDataType = Nothing
        Me.txtPOState.ZIsKey = False
        Me.txtPOState.ZNotesMiscKey = False
        Me.txtPOState.ZScreenPartId = 0
        Me.txtPOState.ZTableName = Nothing
        '
        'txtPOZip
        '
        Me.txtPOZip.BackColor = System.Drawing.Color.White
        Me.txtPOZip.Location = New System.Drawing.Point(356, 137)
        Me.txtPOZip.Name = "txtPOZip"
        Me.txtPOZip.ReadOnly = True
        Me.txtPOZip.Size = New System.Drawing.Size(98, 24)
        Me.txtPOZip.TabIndex = 65
        Me.txtPOZip.Z_Val_FieldReference = Nothing
        Me.txtPOZip.Z_Val_MaskEdit = ""
        Me.txtPOZip.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOZip.Z_Val_Required = False
        Me.txtPOZip.Z_Val_ShowErrorIcon = False
        Me.txtPOZip.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOZip.Z_Val_ValidText = Nothing
        Me.txtPOZip.ZColumnName = "first_name"
        Me.txtPOZip.ZControlId = 0
        Me.txtPOZip.ZDataType = Nothing
        Me.txtPOZip.ZIsKey = False
        Me.txtPOZip.ZNotesMiscKey = False
        Me.txtPOZip.ZScreenPartId = 0
        Me.txtPOZip.ZTableName = Nothing
        '
        'txtPatFirstName
        '
        Me.txtPatFirstName.BackColor = System.Drawing.Color.White
        Me.txtPatFirstName.Location = New System.Drawing.Point(174, 12)
        Me.txtPatFirstName.Name = "txtPatFirstName"
        Me.txtPatFirstName.ReadOnly = True
        Me.txtPatFirstName.Size = New System.Drawing.Size(296, 24)
        Me.txtPatFirstName.TabIndex = 66
        Me.txtPatFirstName.Z_Val_FieldReference = Nothing
        Me.txtPatFirstName.Z_Val_MaskEdit = ""
        Me.txtPatFirstName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatFirstName.Z_Val_Required = False
        Me.txtPatFirstName.Z_Val_ShowErrorIcon = False
        Me.txtPatFirstName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatFirstName.Z_Val_ValidText = Nothing
        Me.txtPatFirstName.ZColumnName = "first_name"
        Me.txtPatFirstName.ZControlId = 0
        Me.txtPatFirstName.ZDataType = Nothing
        Me.txtPatFirstName.ZIsKey = False
        Me.txtPatFirstName.ZNotesMiscKey = False
        Me.txtPatFirstName.ZScreenPartId = 0
        Me.txtPatFirstName.ZTableName = Nothing
        '
        'txtPatMiddleName
        '
        Me.txtPatMiddleName.BackColor = System.Drawing.Color.White
        Me.txtPatMiddleName.Location = New System.Drawing.Point(174, 44)
        Me.txtPatMiddleName.Name = "txtPatMiddleName"
        Me.txtPatMiddleName.ReadOnly = True
        Me.txtPatMiddleName.Size = New System.Drawing.Size(296, 24)
        Me.txtPatMiddleName.TabIndex = 67
        Me.txtPatMiddleName.Z_Val_FieldReference = Nothing
        Me.txtPatMiddleName.Z_Val_MaskEdit = ""
        Me.txtPatMiddleName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatMiddleName.Z_Val_Required = False
        Me.txtPatMiddleName.Z_Val_ShowErrorIcon = False
        Me.txtPatMiddleName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatMiddleName.Z_Val_ValidText = Nothing
        Me.txtPatMiddleName.ZColumnName = "first_name"
        Me.txtPatMiddleName.ZControlId = 0
        Me.txtPatMiddleName.ZDataType = Nothing
        Me.txtPatMiddleName.ZIsKey = False
        Me.txtPatMiddleName.ZNotesMiscKey = False
        Me.txtPatMiddleName.ZScreenPartId = 0
        Me.txtPatMiddleName.ZTableName = Nothing
        '
        'txtPatLastName
        '
        Me.txtPatLastName.BackColor = System.Drawing.Color.White
        Me.txtPatLastName.Location = New System.Drawing.Point(174, 76)
        Me.txtPatLastName.Name = "txtPatLastName"
        Me.txtPatLastName.ReadOnly = True
        Me.txtPatLastName.Size = New System.Drawing.Size(296, 24)
        Me.txtPatLastName.TabIndex = 68
        Me.txtPatLastName.Z_Val_FieldReference = Nothing
        Me.txtPatLastName.Z_Val_MaskEdit = ""
        Me.txtPatLastName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatLastName.Z_Val_Required = False
        Me.txtPatLastName.Z_Val_ShowErrorIcon = False
        Me.txtPatLastName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatLastName.Z_Val_ValidText = Nothing
        Me.txtPatLastName.ZColumnName = "first_name"
        Me.txtPatLastName.ZControlId = 0
        Me.txtPatLastName.ZDataType = Nothing
        Me.txtPatLastName.ZIsKey = False
        Me.txtPatLastName.ZNotesMiscKey = False
        Me.txtPatLastName.ZScreenPartId = 0
        Me.txtPatLastName.ZTableName = Nothing
        '
        'txtPatRaceAlt
        '
        Me.txtPatRaceAlt.BackColor = System.Drawing.Color.White
        Me.txtPatRaceAlt.Location = New System.Drawing.Point(174, 236)
        Me.txtPatRaceAlt.Name = "txtPatRaceAlt"
        Me.txtPatRaceAlt.ReadOnly = True
        Me.txtPatRaceAlt.Size = New System.Drawing.Size(296, 24)
        Me.txtPatRaceAlt.TabIndex = 71
        Me.txtPatRaceAlt.Z_Val_FieldReference = Nothing
        Me.txtPatRaceAlt.Z_Val_MaskEdit = ""
        Me.txtPatRaceAlt.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatRaceAlt.Z_Val_Required = False
        Me.txtPatRaceAlt.Z_Val_ShowErrorIcon = False
        Me.txtPatRaceAlt.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatRaceAlt.Z_Val_ValidText = Nothing
        Me.txtPatRaceAlt.ZColumnName = "first_name"
        Me.txtPatRaceAlt.ZControlId = 0
        Me.txtPatRaceAlt.ZDataType = Nothing
        Me.txtPatRaceAlt.ZIsKey = False
        Me.txtPatRaceAlt.ZNotesMiscKey = False
        Me.txtPatRaceAlt.ZScreenPartId = 0
        Me.txtPatRaceAlt.ZTableName = Nothing
        '
        'txtPatIdentifier
        '
        Me.txtPatIdentifier.BackColor = System.Drawing.Color.White
        Me.txtPatIdentifier.Location = New System.Drawing.Point(174, 268)
        Me.txtPatIdentifier.Name = "txtPatIdentifier"
        Me.txtPatIdentifier.ReadOnly = True
        Me.txtPatIdentifier.Size = New System.Drawing.Size(296, 24)
        Me.txtPatIdentifier.TabIndex = 72
        Me.txtPatIdentifier.Z_Val_FieldReference = Nothing
        Me.txtPatIdentifier.Z_Val_MaskEdit = ""
        Me.txtPatIdentifier.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatIdentifier.Z_Val_Required = False
        Me.txtPatIdentifier.Z_Val_ShowErrorIcon = False
        Me.txtPatIdentifier.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatIdentifier.Z_Val_ValidText = Nothing
        Me.txtPatIdentifier.ZColumnName = "first_name"
        Me.txtPatIdentifier.ZControlId = 0
        Me.txtPatIdentifier.ZDataType = Nothing
        Me.txtPatIdentifier.ZIsKey = False
        Me.txtPatIdentifier.ZNotesMiscKey = False
        Me.txtPatIdentifier.ZScreenPartId = 0
        Me.txtPatIdentifier.ZTableName = Nothing
        '
        'txtPatSuffix
        '
        Me.txtPatSuffix.BackColor = System.Drawing.Color.White
        Me.txtPatSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatSuffix.Location = New System.Drawing.Point(174, 108)
        Me.txtPatSuffix.Name = "txtPatSuffix"
        Me.txtPatSuffix.ReadOnly = True
        Me.txtPatSuffix.Size = New System.Drawing.Size(296, 24)
        Me.txtPatSuffix.TabIndex = 69
        Me.txtPatSuffix.Z_Val_FieldReference = Nothing
        Me.txtPatSuffix.Z_Val_MaskEdit = ""
        Me.txtPatSuffix.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatSuffix.Z_Val_Required = False
        Me.txtPatSuffix.Z_Val_ShowErrorIcon = False
        Me.txtPatSuffix.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatSuffix.Z_Val_ValidText = Nothing
        Me.txtPatSuffix.ZColumnName = "first_name"
        Me.txtPatSuffix.ZControlId = 0
        Me.txtPatSuffix.ZDataType = Nothing
        Me.txtPatSuffix.ZIsKey = False
        Me.txtPatSuffix.ZNotesMiscKey = False
        Me.txtPatSuffix.ZScreenPartId = 0
        Me.txtPatSuffix.ZTableName = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Location = New System.Drawing.Point(78, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(932, 516)
        Me.TabControl1.TabIndex = 83
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtPatIdentifierType)
        Me.TabPage1.Controls.Add(Me.SwLabel22)
        Me.TabPage1.Controls.Add(Me.txtPatUniversalType)
        Me.TabPage1.Controls.Add(Me.SwLabel21)
        Me.TabPage1.Controls.Add(Me.txtPatUniversalId)
        Me.TabPage1.Controls.Add(Me.SwLabel20)
        Me.TabPage1.Controls.Add(Me.txtPatNamespace)
        Me.TabPage1.Controls.Add(Me.SwLabel18)
        Me.TabPage1.Controls.Add(Me.SwLabel17)
        Me.TabPage1.Controls.Add(Me.txtPatSuffix)
        Me.TabPage1.Controls.Add(Me.txtPatRace)
        Me.TabPage1.Controls.Add(Me.txtPatFirstName)
        Me.TabPage1.Controls.Add(Me.SwLabel16)
        Me.TabPage1.Controls.Add(Me.SwLabel15)
        Me.TabPage1.Controls.Add(Me.txtPatGender)
        Me.TabPage1.Controls.Add(Me.SwLabel14)
        Me.TabPage1.Controls.Add(Me.txtPatMiddleName)
        Me.TabPage1.Controls.Add(Me.SwLabel13)
        Me.TabPage1.Controls.Add(Me.txtPatIdentifier)
        Me.TabPage1.Controls.Add(Me.SwLabel12)
        Me.TabPage1.Controls.Add(Me.txtPatLastName)
        Me.TabPage1.Controls.Add(Me.SwLabel11)
        Me.TabPage1.Controls.Add(Me.txtPatRaceAlt)
        Me.TabPage1.Controls.Add(Me.txtPatDateofBirth)
        Me.TabPage1.Controls.Add(Me.SwLabel10)
        Me.TabPage1.Controls.Add(Me.SwLabel9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(924, 485)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Patient Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtPatIdentifierType
        '
        Me.txtPatIdentifierType.BackColor = System.Drawing.Color.White
        Me.txtPatIdentifierType.Location = New System.Drawing.Point(174, 388)
        Me.txtPatIdentifierType.Name = "txtPatIdentifierType"
        Me.txtPatIdentifierType.ReadOnly = True
        Me.txtPatIdentifierType.Size = New System.Drawing.Size(296, 24)
        Me.txtPatIdentifierType.TabIndex = 84
        Me.txtPatIdentifierType.Z_Val_FieldReference = Nothing
        Me.txtPatIdentifierType.Z_Val_MaskEdit = ""
        Me.txtPatIdentifierType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatIdentifierType.Z_Val_Required = False
        Me.txtPatIdentifierType.Z_Val_ShowErrorIcon = False
        Me.txtPatIdentifierType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatIdentifierType.Z_Val_ValidText = Nothing
        Me.txtPatIdentifierType.ZColumnName = "first_name"
        Me.txtPatIdentifierType.ZControlId = 0
        Me.txtPatIdentifierType.ZDataType = Nothing
        Me.txtPatIdentifierType.ZIsKey = False
        Me.txtPatIdentifierType.ZNotesMiscKey = False
        Me.txtPatIdentifierType.ZScreenPartId = 0
        Me.txtPatIdentifierType.ZTableName = Nothing
        '
        'SwLabel22
        '
        Me.SwLabel22.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel22.Location = New System.Drawing.Point(6, 388)
        Me.SwLabel22.Name = "SwLabel22"
        Me.SwLabel22.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel22.TabIndex = 83
        Me.SwLabel22.Text = "Identifier Type Code:"
        Me.SwLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel22.ZControlId = 0
        '
        'txtPatUniversalType
        '
        Me.txtPatUniversalType.BackColor = System.Drawing.Color.White
        Me.txtPatUniversalType.Location = New System.Drawing.Point(174, 358)
        Me.txtPatUniversalType.Name = "txtPatUniversalType"
        Me.txtPatUniversalType.ReadOnly = True
        Me.txtPatUniversalType.Size = New System.Drawing.Size(296, 24)
        Me.txtPatUniversalType.TabIndex = 82
        Me.txtPatUniversalType.Z_Val_FieldReference = Nothing
        Me.txtPatUniversalType.Z_Val_MaskEdit = ""
        Me.txtPatUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatUniversalType.Z_Val_Required = False
        Me.txtPatUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtPatUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatUniversalType.Z_Val_ValidText = Nothing
        Me.txtPatUniversalType.ZColumnName = "first_name"
        Me.txtPatUniversalType.ZControlId = 0
        Me.txtPatUniversalType.ZDataType = Nothing
        Me.txtPatUniversalType.ZIsKey = False
        Me.txtPatUniversalType.ZNotesMiscKey = False
        Me.txtPatUniversalType.ZScreenPartId = 0
        Me.txtPatUniversalType.ZTableName = Nothing
        '
        'SwLabel21
        '
        Me.SwLabel21.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel21.Location = New System.Drawing.Point(6, 358)
        Me.SwLabel21.Name = "SwLabel21"
        Me.SwLabel21.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel21.TabIndex = 81
        Me.SwLabel21.Text = "Universal Id Type:"
        Me.SwLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel21.ZControlId = 0
        '
        'txtPatUniversalId
        '
        Me.txtPatUniversalId.BackColor = System.Drawing.Color.White
        Me.txtPatUniversalId.Location = New System.Drawing.Point(174, 328)
        Me.txtPatUniversalId.Name = "txtPatUniversalId"
        Me.txtPatUniversalId.ReadOnly = True
        Me.txtPatUniversalId.Size = New System.Drawing.Size(296, 24)
        Me.txtPatUniversalId.TabIndex = 80
        Me.txtPatUniversalId.Z_Val_FieldReference = Nothing
        Me.txtPatUniversalId.Z_Val_MaskEdit = ""
        Me.txtPatUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatUniversalId.Z_Val_Required = False
        Me.txtPatUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtPatUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatUniversalId.Z_Val_ValidText = Nothing
        Me.txtPatUniversalId.ZColumnName = "first_name"
        Me.txtPatUniversalId.ZControlId = 0
        Me.txtPatUniversalId.ZDataType = Nothing
        Me.txtPatUniversalId.ZIsKey = False
        Me.txtPatUniversalId.ZNotesMiscKey = False
        Me.txtPatUniversalId.ZScreenPartId = 0
        Me.txtPatUniversalId.ZTableName = Nothing
        '
        'SwLabel20
        '
        Me.SwLabel20.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel20.Location = New System.Drawing.Point(6, 328)
        Me.SwLabel20.Name = "SwLabel20"
        Me.SwLabel20.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel20.TabIndex = 79
        Me.SwLabel20.Text = "Universal Id:"
        Me.SwLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel20.ZControlId = 0
        '
        'txtPatNamespace
        '
        Me.txtPatNamespace.BackColor = System.Drawing.Color.White
        Me.txtPatNamespace.Location = New System.Drawing.Point(173, 298)
        Me.txtPatNamespace.Name = "txtPatNamespace"
        Me.txtPatNamespace.ReadOnly = True
        Me.txtPatNamespace.Size = New System.Drawing.Size(296, 24)
        Me.txtPatNamespace.TabIndex = 78
        Me.txtPatNamespace.Z_Val_FieldReference = Nothing
        Me.txtPatNamespace.Z_Val_MaskEdit = ""
        Me.txtPatNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatNamespace.Z_Val_Required = False
        Me.txtPatNamespace.Z_Val_ShowErrorIcon = False
        Me.txtPatNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatNamespace.Z_Val_ValidText = Nothing
        Me.txtPatNamespace.ZColumnName = "first_name"
        Me.txtPatNamespace.ZControlId = 0
        Me.txtPatNamespace.ZDataType = Nothing
        Me.txtPatNamespace.ZIsKey = False
        Me.txtPatNamespace.ZNotesMiscKey = False
        Me.txtPatNamespace.ZScreenPartId = 0
        Me.txtPatNamespace.ZTableName = Nothing
        '
        'SwLabel18
        '
        Me.SwLabel18.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel18.Location = New System.Drawing.Point(5, 298)
        Me.SwLabel18.Name = "SwLabel18"
        Me.SwLabel18.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel18.TabIndex = 77
        Me.SwLabel18.Text = "Namespace Id:"
        Me.SwLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel18.ZControlId = 0
        '
        'SwLabel17
        '
        Me.SwLabel17.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel17.Location = New System.Drawing.Point(6, 204)
        Me.SwLabel17.Name = "SwLabel17"
        Me.SwLabel17.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel17.TabIndex = 75
        Me.SwLabel17.Text = "Race:"
        Me.SwLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel17.ZControlId = 0
        '
        'txtPatRace
        '
        Me.txtPatRace.BackColor = System.Drawing.Color.White
        Me.txtPatRace.Location = New System.Drawing.Point(174, 204)
        Me.txtPatRace.MaxLength = 40
        Me.txtPatRace.Name = "txtPatRace"
        Me.txtPatRace.Size = New System.Drawing.Size(296, 24)
        Me.txtPatRace.TabIndex = 76
        Me.txtPatRace.Z_Val_FieldReference = Nothing
        Me.txtPatRace.Z_Val_MaskEdit = ""
        Me.txtPatRace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatRace.Z_Val_Required = False
        Me.txtPatRace.Z_Val_ShowErrorIcon = False
        Me.txtPatRace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatRace.Z_Val_ValidText = Nothing
        Me.txtPatRace.ZColumnName = "abnormal_flag"
        Me.txtPatRace.ZControlId = 0
        Me.txtPatRace.ZDataType = Nothing
        Me.txtPatRace.ZIsKey = False
        Me.txtPatRace.ZNotesMiscKey = False
        Me.txtPatRace.ZScreenPartId = 0
        Me.txtPatRace.ZTableName = Nothing
        '
        'SwLabel16
        '
        Me.SwLabel16.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel16.Location = New System.Drawing.Point(6, 172)
        Me.SwLabel16.Name = "SwLabel16"
        Me.SwLabel16.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel16.TabIndex = 74
        Me.SwLabel16.Text = "Gender:"
        Me.SwLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel16.ZControlId = 0
        '
        'txtPatGender
        '
        Me.txtPatGender.BackColor = System.Drawing.Color.White
        Me.txtPatGender.Location = New System.Drawing.Point(174, 172)
        Me.txtPatGender.Name = "txtPatGender"
        Me.txtPatGender.ReadOnly = True
        Me.txtPatGender.Size = New System.Drawing.Size(296, 24)
        Me.txtPatGender.TabIndex = 73
        Me.txtPatGender.Z_Val_FieldReference = Nothing
        Me.txtPatGender.Z_Val_MaskEdit = ""
        Me.txtPatGender.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatGender.Z_Val_Required = False
        Me.txtPatGender.Z_Val_ShowErrorIcon = False
        Me.txtPatGender.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatGender.Z_Val_ValidText = Nothing
        Me.txtPatGender.ZColumnName = "first_name"
        Me.txtPatGender.ZControlId = 0
        Me.txtPatGender.ZDataType = Nothing
        Me.txtPatGender.ZIsKey = False
        Me.txtPatGender.ZNotesMiscKey = False
        Me.txtPatGender.ZScreenPartId = 0
        Me.txtPatGender.ZTableName = Nothing
        '
        'SwLabel11
        '
        Me.SwLabel11.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel11.Location = New System.Drawing.Point(6, 140)
        Me.SwLabel11.Name = "SwLabel11"
        Me.SwLabel11.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel11.TabIndex = 50
        Me.SwLabel11.Text = "Date of Birth:"
        Me.SwLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel11.ZControlId = 0
        '
        'txtPatDateofBirth
        '
        Me.txtPatDateofBirth.BackColor = System.Drawing.Color.White
        Me.txtPatDateofBirth.Location = New System.Drawing.Point(174, 140)
        Me.txtPatDateofBirth.Name = "txtPatDateofBirth"
        Me.txtPatDateofBirth.ReadOnly = True
        Me.txtPatDateofBirth.Size = New System.Drawing.Size(296, 24)
        Me.txtPatDateofBirth.TabIndex = 70
        Me.txtPatDateofBirth.Z_Val_FieldReference = Nothing
        Me.txtPatDateofBirth.Z_Val_MaskEdit = ""
        Me.txtPatDateofBirth.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatDateofBirth.Z_Val_Required = False
        Me.txtPatDateofBirth.Z_Val_ShowErrorIcon = False
        Me.txtPatDateofBirth.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatDateofBirth.Z_Val_ValidText = Nothing
        Me.txtPatDateofBirth.ZColumnName = "first_name"
        Me.txtPatDateofBirth.ZControlId = 0
        Me.txtPatDateofBirth.ZDataType = Nothing
        Me.txtPatDateofBirth.ZIsKey = False
        Me.txtPatDateofBirth.ZNotesMiscKey = False
        Me.txtPatDateofBirth.ZScreenPartId = 0
        Me.txtPatDateofBirth.ZTableName = Nothing
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SwLabel69)
        Me.TabPage2.Controls.Add(Me.SwLabel53)
        Me.TabPage2.Controls.Add(Me.SwLabel52)
        Me.TabPage2.Controls.Add(Me.txtOrdPgUniversalType)
        Me.TabPage2.Controls.Add(Me.SwLabel40)
        Me.TabPage2.Controls.Add(Me.txtOrdPgUniversalId)
        Me.TabPage2.Controls.Add(Me.SwLabel41)
        Me.TabPage2.Controls.Add(Me.txtOrdPgNamespace)
        Me.TabPage2.Controls.Add(Me.SwLabel42)
        Me.TabPage2.Controls.Add(Me.txtOrdPgNumberIdent)
        Me.TabPage2.Controls.Add(Me.SwLabel43)
        Me.TabPage2.Controls.Add(Me.txtOrdFoUniversalType)
        Me.TabPage2.Controls.Add(Me.SwLabel23)
        Me.TabPage2.Controls.Add(Me.txtOrdFoUniversalId)
        Me.TabPage2.Controls.Add(Me.SwLabel37)
        Me.TabPage2.Controls.Add(Me.txtOrdFoNamespace)
        Me.TabPage2.Controls.Add(Me.SwLabel38)
        Me.TabPage2.Controls.Add(Me.txtOrdFoNumberIdent)
        Me.TabPage2.Controls.Add(Me.SwLabel39)
        Me.TabPage2.Controls.Add(Me.txtOrdSpecimenAction)
        Me.TabPage2.Controls.Add(Me.SwLabel36)
        Me.TabPage2.Controls.Add(Me.txtOrdPoUniversalType)
        Me.TabPage2.Controls.Add(Me.SwLabel24)
        Me.TabPage2.Controls.Add(Me.txtOrdPoUniversalId)
        Me.TabPage2.Controls.Add(Me.SwLabel25)
        Me.TabPage2.Controls.Add(Me.txtOrdPoNamespace)
        Me.TabPage2.Controls.Add(Me.SwLabel26)
        Me.TabPage2.Controls.Add(Me.SwLabel27)
        Me.TabPage2.Controls.Add(Me.txtOrdObsStart)
        Me.TabPage2.Controls.Add(Me.txtOrdRelevantInfo)
        Me.TabPage2.Controls.Add(Me.txtOrdPlacerNumber)
        Me.TabPage2.Controls.Add(Me.SwLabel28)
        Me.TabPage2.Controls.Add(Me.lblOrdPlacerNumber)
        Me.TabPage2.Controls.Add(Me.txtOrdReportDt)
        Me.TabPage2.Controls.Add(Me.SwLabel30)
        Me.TabPage2.Controls.Add(Me.txtOrdFillerNumber)
        Me.TabPage2.Controls.Add(Me.SwLabel31)
        Me.TabPage2.Controls.Add(Me.txtOrdPoNumberIdent)
        Me.TabPage2.Controls.Add(Me.SwLabel32)
        Me.TabPage2.Controls.Add(Me.txtOrdGroupNumber)
        Me.TabPage2.Controls.Add(Me.SwLabel33)
        Me.TabPage2.Controls.Add(Me.txtOrdResultStatus)
        Me.TabPage2.Controls.Add(Me.txtOrdObsEnd)
        Me.TabPage2.Controls.Add(Me.SwLabel34)
        Me.TabPage2.Controls.Add(Me.SwLabel35)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(924, 485)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Order Information"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SwLabel69
        '
        Me.SwLabel69.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel69.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel69.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel69.Location = New System.Drawing.Point(486, 313)
        Me.SwLabel69.Name = "SwLabel69"
        Me.SwLabel69.Size = New System.Drawing.Size(141, 23)
        Me.SwLabel69.TabIndex = 131
        Me.SwLabel69.Text = "Placer Group"
        Me.SwLabel69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel69.ZControlId = 0
        '
        'SwLabel53
        '
        Me.SwLabel53.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel53.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel53.Location = New System.Drawing.Point(487, 165)
        Me.SwLabel53.Name = "SwLabel53"
        Me.SwLabel53.Size = New System.Drawing.Size(119, 23)
        Me.SwLabel53.TabIndex = 130
        Me.SwLabel53.Text = "Filler Order"
        Me.SwLabel53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel53.ZControlId = 0
        '
        'SwLabel52
        '
        Me.SwLabel52.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel52.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel52.Location = New System.Drawing.Point(487, 9)
        Me.SwLabel52.Name = "SwLabel52"
        Me.SwLabel52.Size = New System.Drawing.Size(140, 23)
        Me.SwLabel52.TabIndex = 129
        Me.SwLabel52.Text = "Placer Order"
        Me.SwLabel52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel52.ZControlId = 0
        '
        'txtOrdPgUniversalType
        '
        Me.txtOrdPgUniversalType.BackColor = System.Drawing.Color.White
        Me.txtOrdPgUniversalType.Location = New System.Drawing.Point(646, 426)
        Me.txtOrdPgUniversalType.Name = "txtOrdPgUniversalType"
        Me.txtOrdPgUniversalType.ReadOnly = True
        Me.txtOrdPgUniversalType.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPgUniversalType.TabIndex = 128
        Me.txtOrdPgUniversalType.Z_Val_FieldReference = Nothing
        Me.txtOrdPgUniversalType.Z_Val_MaskEdit = ""
        Me.txtOrdPgUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPgUniversalType.Z_Val_Required = False
        Me.txtOrdPgUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtOrdPgUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPgUniversalType.Z_Val_ValidText = Nothing
        Me.txtOrdPgUniversalType.ZColumnName = "first_name"
        Me.txtOrdPgUniversalType.ZControlId = 0
        Me.txtOrdPgUniversalType.ZDataType = Nothing
        Me.txtOrdPgUniversalType.ZIsKey = False
        Me.txtOrdPgUniversalType.ZNotesMiscKey = False
        Me.txtOrdPgUniversalType.ZScreenPartId = 0
        Me.txtOrdPgUniversalType.ZTableName = Nothing
        '
        'SwLabel40
        '
        Me.SwLabel40.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel40.Location = New System.Drawing.Point(488, 426)
        Me.SwLabel40.Name = "SwLabel40"
        Me.SwLabel40.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel40.TabIndex = 127
        Me.SwLabel40.Text = "Universal Id Type:"
        Me.SwLabel40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel40.ZControlId = 0
        '
        'txtOrdPgUniversalId
        '
        Me.txtOrdPgUniversalId.BackColor = System.Drawing.Color.White
        Me.txtOrdPgUniversalId.Location = New System.Drawing.Point(646, 396)
        Me.txtOrdPgUniversalId.Name = "txtOrdPgUniversalId"
        Me.txtOrdPgUniversalId.ReadOnly = True
        Me.txtOrdPgUniversalId.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPgUniversalId.TabIndex = 126
        Me.txtOrdPgUniversalId.Z_Val_FieldReference = Nothing
        Me.txtOrdPgUniversalId.Z_Val_MaskEdit = ""
        Me.txtOrdPgUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPgUniversalId.Z_Val_Required = False
        Me.txtOrdPgUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtOrdPgUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPgUniversalId.Z_Val_ValidText = Nothing
        Me.txtOrdPgUniversalId.ZColumnName = "first_name"
        Me.txtOrdPgUniversalId.ZControlId = 0
        Me.txtOrdPgUniversalId.ZDataType = Nothing
        Me.txtOrdPgUniversalId.ZIsKey = False
        Me.txtOrdPgUniversalId.ZNotesMiscKey = False
        Me.txtOrdPgUniversalId.ZScreenPartId = 0
        Me.txtOrdPgUniversalId.ZTableName = Nothing
        '
        'SwLabel41
        '
        Me.SwLabel41.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel41.Location = New System.Drawing.Point(488, 396)
        Me.SwLabel41.Name = "SwLabel41"
        Me.SwLabel41.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel41.TabIndex = 125
        Me.SwLabel41.Text = "Universal Id:"
        Me.SwLabel41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel41.ZControlId = 0
        '
        'txtOrdPgNamespace
        '
        Me.txtOrdPgNamespace.BackColor = System.Drawing.Color.White
        Me.txtOrdPgNamespace.Location = New System.Drawing.Point(645, 366)
        Me.txtOrdPgNamespace.Name = "txtOrdPgNamespace"
        Me.txtOrdPgNamespace.ReadOnly = True
        Me.txtOrdPgNamespace.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPgNamespace.TabIndex = 124
        Me.txtOrdPgNamespace.Z_Val_FieldReference = Nothing
        Me.txtOrdPgNamespace.Z_Val_MaskEdit = ""
        Me.txtOrdPgNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPgNamespace.Z_Val_Required = False
        Me.txtOrdPgNamespace.Z_Val_ShowErrorIcon = False
        Me.txtOrdPgNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPgNamespace.Z_Val_ValidText = Nothing
        Me.txtOrdPgNamespace.ZColumnName = "first_name"
        Me.txtOrdPgNamespace.ZControlId = 0
        Me.txtOrdPgNamespace.ZDataType = Nothing
        Me.txtOrdPgNamespace.ZIsKey = False
        Me.txtOrdPgNamespace.ZNotesMiscKey = False
        Me.txtOrdPgNamespace.ZScreenPartId = 0
        Me.txtOrdPgNamespace.ZTableName = Nothing
        '
        'SwLabel42
        '
        Me.SwLabel42.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel42.Location = New System.Drawing.Point(487, 366)
        Me.SwLabel42.Name = "SwLabel42"
        Me.SwLabel42.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel42.TabIndex = 123
        Me.SwLabel42.Text = "Namespace Id:"
        Me.SwLabel42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel42.ZControlId = 0
        '
        'txtOrdPgNumberIdent
        '
        Me.txtOrdPgNumberIdent.BackColor = System.Drawing.Color.White
        Me.txtOrdPgNumberIdent.Location = New System.Drawing.Point(646, 336)
        Me.txtOrdPgNumberIdent.Name = "txtOrdPgNumberIdent"
        Me.txtOrdPgNumberIdent.ReadOnly = True
        Me.txtOrdPgNumberIdent.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPgNumberIdent.TabIndex = 122
        Me.txtOrdPgNumberIdent.Z_Val_FieldReference = Nothing
        Me.txtOrdPgNumberIdent.Z_Val_MaskEdit = ""
        Me.txtOrdPgNumberIdent.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPgNumberIdent.Z_Val_Required = False
        Me.txtOrdPgNumberIdent.Z_Val_ShowErrorIcon = False
        Me.txtOrdPgNumberIdent.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPgNumberIdent.Z_Val_ValidText = Nothing
        Me.txtOrdPgNumberIdent.ZColumnName = "first_name"
        Me.txtOrdPgNumberIdent.ZControlId = 0
        Me.txtOrdPgNumberIdent.ZDataType = Nothing
        Me.txtOrdPgNumberIdent.ZIsKey = False
        Me.txtOrdPgNumberIdent.ZNotesMiscKey = False
        Me.txtOrdPgNumberIdent.ZScreenPartId = 0
        Me.txtOrdPgNumberIdent.ZTableName = Nothing
        '
        'SwLabel43
        '
        Me.SwLabel43.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel43.Location = New System.Drawing.Point(488, 336)
        Me.SwLabel43.Name = "SwLabel43"
        Me.SwLabel43.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel43.TabIndex = 121
        Me.SwLabel43.Text = "Number Identifier:"
        Me.SwLabel43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel43.ZControlId = 0
        '
        'txtOrdFoUniversalType
        '
        Me.txtOrdFoUniversalType.BackColor = System.Drawing.Color.White
        Me.txtOrdFoUniversalType.Location = New System.Drawing.Point(646, 278)
        Me.txtOrdFoUniversalType.Name = "txtOrdFoUniversalType"
        Me.txtOrdFoUniversalType.ReadOnly = True
        Me.txtOrdFoUniversalType.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdFoUniversalType.TabIndex = 120
        Me.txtOrdFoUniversalType.Z_Val_FieldReference = Nothing
        Me.txtOrdFoUniversalType.Z_Val_MaskEdit = ""
        Me.txtOrdFoUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdFoUniversalType.Z_Val_Required = False
        Me.txtOrdFoUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtOrdFoUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdFoUniversalType.Z_Val_ValidText = Nothing
        Me.txtOrdFoUniversalType.ZColumnName = "first_name"
        Me.txtOrdFoUniversalType.ZControlId = 0
        Me.txtOrdFoUniversalType.ZDataType = Nothing
        Me.txtOrdFoUniversalType.ZIsKey = False
        Me.txtOrdFoUniversalType.ZNotesMiscKey = False
        Me.txtOrdFoUniversalType.ZScreenPartId = 0
        Me.txtOrdFoUniversalType.ZTableName = Nothing
        '
        'SwLabel23
        '
        Me.SwLabel23.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel23.Location = New System.Drawing.Point(488, 278)
        Me.SwLabel23.Name = "SwLabel23"
        Me.SwLabel23.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel23.TabIndex = 119
        Me.SwLabel23.Text = "Universal Id Type:"
        Me.SwLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel23.ZControlId = 0
        '
        'txtOrdFoUniversalId
        '
        Me.txtOrdFoUniversalId.BackColor = System.Drawing.Color.White
        Me.txtOrdFoUniversalId.Location = New System.Drawing.Point(646, 248)
        Me.txtOrdFoUniversalId.Name = "txtOrdFoUniversalId"
        Me.txtOrdFoUniversalId.ReadOnly = True
        Me.txtOrdFoUniversalId.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdFoUniversalId.TabIndex = 118
        Me.txtOrdFoUniversalId.Z_Val_FieldReference = Nothing
        Me.txtOrdFoUniversalId.Z_Val_MaskEdit = ""
        Me.txtOrdFoUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdFoUniversalId.Z_Val_Required = False
        Me.txtOrdFoUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtOrdFoUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdFoUniversalId.Z_Val_ValidText = Nothing
        Me.txtOrdFoUniversalId.ZColumnName = "first_name"
        Me.txtOrdFoUniversalId.ZControlId = 0
        Me.txtOrdFoUniversalId.ZDataType = Nothing
        Me.txtOrdFoUniversalId.ZIsKey = False
        Me.txtOrdFoUniversalId.ZNotesMiscKey = False
        Me.txtOrdFoUniversalId.ZScreenPartId = 0
        Me.txtOrdFoUniversalId.ZTableName = Nothing
        '
        'SwLabel37
        '
        Me.SwLabel37.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel37.Location = New System.Drawing.Point(488, 248)
        Me.SwLabel37.Name = "SwLabel37"
        Me.SwLabel37.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel37.TabIndex = 117
        Me.SwLabel37.Text = "Universal Id:"
        Me.SwLabel37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel37.ZControlId = 0
        '
        'txtOrdFoNamespace
        '
        Me.txtOrdFoNamespace.BackColor = System.Drawing.Color.White
        Me.txtOrdFoNamespace.Location = New System.Drawing.Point(645, 218)
        Me.txtOrdFoNamespace.Name = "txtOrdFoNamespace"
        Me.txtOrdFoNamespace.ReadOnly = True
        Me.txtOrdFoNamespace.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdFoNamespace.TabIndex = 116
        Me.txtOrdFoNamespace.Z_Val_FieldReference = Nothing
        Me.txtOrdFoNamespace.Z_Val_MaskEdit = ""
        Me.txtOrdFoNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdFoNamespace.Z_Val_Required = False
        Me.txtOrdFoNamespace.Z_Val_ShowErrorIcon = False
        Me.txtOrdFoNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdFoNamespace.Z_Val_ValidText = Nothing
        Me.txtOrdFoNamespace.ZColumnName = "first_name"
        Me.txtOrdFoNamespace.ZControlId = 0
        Me.txtOrdFoNamespace.ZDataType = Nothing
        Me.txtOrdFoNamespace.ZIsKey = False
        Me.txtOrdFoNamespace.ZNotesMiscKey = False
        Me.txtOrdFoNamespace.ZScreenPartId = 0
        Me.txtOrdFoNamespace.ZTableName = Nothing
        '
        'SwLabel38
        '
        Me.SwLabel38.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel38.Location = New System.Drawing.Point(487, 218)
        Me.SwLabel38.Name = "SwLabel38"
        Me.SwLabel38.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel38.TabIndex = 115
        Me.SwLabel38.Text = "Namespace Id:"
        Me.SwLabel38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel38.ZControlId = 0
        '
        'txtOrdFoNumberIdent
        '
        Me.txtOrdFoNumberIdent.BackColor = System.Drawing.Color.White
        Me.txtOrdFoNumberIdent.Location = New System.Drawing.Point(646, 188)
        Me.txtOrdFoNumberIdent.Name = "txtOrdFoNumberIdent"
        Me.txtOrdFoNumberIdent.ReadOnly = True
        Me.txtOrdFoNumberIdent.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdFoNumberIdent.TabIndex = 114
        Me.txtOrdFoNumberIdent.Z_Val_FieldReference = Nothing
        Me.txtOrdFoNumberIdent.Z_Val_MaskEdit = ""
        Me.txtOrdFoNumberIdent.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdFoNumberIdent.Z_Val_Required = False
        Me.txtOrdFoNumberIdent.Z_Val_ShowErrorIcon = False
        Me.txtOrdFoNumberIdent.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdFoNumberIdent.Z_Val_ValidText = Nothing
        Me.txtOrdFoNumberIdent.ZColumnName = "first_name"
        Me.txtOrdFoNumberIdent.ZControlId = 0
        Me.txtOrdFoNumberIdent.ZDataType = Nothing
        Me.txtOrdFoNumberIdent.ZIsKey = False
        Me.txtOrdFoNumberIdent.ZNotesMiscKey = False
        Me.txtOrdFoNumberIdent.ZScreenPartId = 0
        Me.txtOrdFoNumberIdent.ZTableName = Nothing
        '
        'SwLabel39
        '
        Me.SwLabel39.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel39.Location = New System.Drawing.Point(488, 188)
        Me.SwLabel39.Name = "SwLabel39"
        Me.SwLabel39.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel39.TabIndex = 113
        Me.SwLabel39.Text = "Number Identifier:"
        Me.SwLabel39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel39.ZControlId = 0
        '
        'txtOrdSpecimenAction
        '
        Me.txtOrdSpecimenAction.BackColor = System.Drawing.Color.White
        Me.txtOrdSpecimenAction.Location = New System.Drawing.Point(174, 299)
        Me.txtOrdSpecimenAction.Name = "txtOrdSpecimenAction"
        Me.txtOrdSpecimenAction.ReadOnly = True
        Me.txtOrdSpecimenAction.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdSpecimenAction.TabIndex = 112
        Me.txtOrdSpecimenAction.Z_Val_FieldReference = Nothing
        Me.txtOrdSpecimenAction.Z_Val_MaskEdit = ""
        Me.txtOrdSpecimenAction.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdSpecimenAction.Z_Val_Required = False
        Me.txtOrdSpecimenAction.Z_Val_ShowErrorIcon = False
        Me.txtOrdSpecimenAction.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdSpecimenAction.Z_Val_ValidText = Nothing
        Me.txtOrdSpecimenAction.ZColumnName = "first_name"
        Me.txtOrdSpecimenAction.ZControlId = 0
        Me.txtOrdSpecimenAction.ZDataType = Nothing
        Me.txtOrdSpecimenAction.ZIsKey = False
        Me.txtOrdSpecimenAction.ZNotesMiscKey = False
        Me.txtOrdSpecimenAction.ZScreenPartId = 0
        Me.txtOrdSpecimenAction.ZTableName = Nothing
        '
        'SwLabel36
        '
        Me.SwLabel36.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel36.Location = New System.Drawing.Point(6, 299)
        Me.SwLabel36.Name = "SwLabel36"
        Me.SwLabel36.Size = New System.Drawing.Size(169, 24)
        Me.SwLabel36.TabIndex = 111
        Me.SwLabel36.Text = "Specimen Action Code:"
        Me.SwLabel36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel36.ZControlId = 0
        '
        'txtOrdPoUniversalType
        '
        Me.txtOrdPoUniversalType.BackColor = System.Drawing.Color.White
        Me.txtOrdPoUniversalType.Location = New System.Drawing.Point(646, 129)
        Me.txtOrdPoUniversalType.Name = "txtOrdPoUniversalType"
        Me.txtOrdPoUniversalType.ReadOnly = True
        Me.txtOrdPoUniversalType.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPoUniversalType.TabIndex = 108
        Me.txtOrdPoUniversalType.Z_Val_FieldReference = Nothing
        Me.txtOrdPoUniversalType.Z_Val_MaskEdit = ""
        Me.txtOrdPoUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPoUniversalType.Z_Val_Required = False
        Me.txtOrdPoUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtOrdPoUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPoUniversalType.Z_Val_ValidText = Nothing
        Me.txtOrdPoUniversalType.ZColumnName = "first_name"
        Me.txtOrdPoUniversalType.ZControlId = 0
        Me.txtOrdPoUniversalType.ZDataType = Nothing
        Me.txtOrdPoUniversalType.ZIsKey = False
        Me.txtOrdPoUniversalType.ZNotesMiscKey = False
        Me.txtOrdPoUniversalType.ZScreenPartId = 0
        Me.txtOrdPoUniversalType.ZTableName = Nothing
        '
        'SwLabel24
        '
        Me.SwLabel24.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel24.Location = New System.Drawing.Point(488, 129)
        Me.SwLabel24.Name = "SwLabel24"
        Me.SwLabel24.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel24.TabIndex = 107
        Me.SwLabel24.Text = "Universal Id Type:"
        Me.SwLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel24.ZControlId = 0
        '
        'txtOrdPoUniversalId
        '
        Me.txtOrdPoUniversalId.BackColor = System.Drawing.Color.White
        Me.txtOrdPoUniversalId.Location = New System.Drawing.Point(646, 99)
        Me.txtOrdPoUniversalId.Name = "txtOrdPoUniversalId"
        Me.txtOrdPoUniversalId.ReadOnly = True
        Me.txtOrdPoUniversalId.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPoUniversalId.TabIndex = 106
        Me.txtOrdPoUniversalId.Z_Val_FieldReference = Nothing
        Me.txtOrdPoUniversalId.Z_Val_MaskEdit = ""
        Me.txtOrdPoUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPoUniversalId.Z_Val_Required = False
        Me.txtOrdPoUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtOrdPoUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPoUniversalId.Z_Val_ValidText = Nothing
        Me.txtOrdPoUniversalId.ZColumnName = "first_name"
        Me.txtOrdPoUniversalId.ZControlId = 0
        Me.txtOrdPoUniversalId.ZDataType = Nothing
        Me.txtOrdPoUniversalId.ZIsKey = False
        Me.txtOrdPoUniversalId.ZNotesMiscKey = False
        Me.txtOrdPoUniversalId.ZScreenPartId = 0
        Me.txtOrdPoUniversalId.ZTableName = Nothing
        '
        'SwLabel25
        '
        Me.SwLabel25.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel25.Location = New System.Drawing.Point(488, 99)
        Me.SwLabel25.Name = "SwLabel25"
        Me.SwLabel25.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel25.TabIndex = 105
        Me.SwLabel25.Text = "Universal Id:"
        Me.SwLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel25.ZControlId = 0
        '
        'txtOrdPoNamespace
        '
        Me.txtOrdPoNamespace.BackColor = System.Drawing.Color.White
        Me.txtOrdPoNamespace.Location = New System.Drawing.Point(645, 69)
        Me.txtOrdPoNamespace.Name = "txtOrdPoNamespace"
        Me.txtOrdPoNamespace.ReadOnly = True
        Me.txtOrdPoNamespace.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPoNamespace.TabIndex = 104
        Me.txtOrdPoNamespace.Z_Val_FieldReference = Nothing
        Me.txtOrdPoNamespace.Z_Val_MaskEdit = ""
        Me.txtOrdPoNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPoNamespace.Z_Val_Required = False
        Me.txtOrdPoNamespace.Z_Val_ShowErrorIcon = False
        Me.txtOrdPoNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPoNamespace.Z_Val_ValidText = Nothing
        Me.txtOrdPoNamespace.ZColumnName = "first_name"
        Me.txtOrdPoNamespace.ZControlId = 0
        Me.txtOrdPoNamespace.ZDataType = Nothing
        Me.txtOrdPoNamespace.ZIsKey = False
        Me.txtOrdPoNamespace.ZNotesMiscKey = False
        Me.txtOrdPoNamespace.ZScreenPartId = 0
        Me.txtOrdPoNamespace.ZTableName = Nothing
        '
        'SwLabel26
        '
        Me.SwLabel26.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel26.Location = New System.Drawing.Point(487, 69)
        Me.SwLabel26.Name = "SwLabel26"
        Me.SwLabel26.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel26.TabIndex = 103
        Me.SwLabel26.Text = "Namespace Id:"
        Me.SwLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel26.ZControlId = 0
        '
        'SwLabel27
        '
        Me.SwLabel27.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel27.Location = New System.Drawing.Point(6, 221)
        Me.SwLabel27.Name = "SwLabel27"
        Me.SwLabel27.Size = New System.Drawing.Size(151, 48)
        Me.SwLabel27.TabIndex = 101
        Me.SwLabel27.Text = "Relevant Clinical Information:"
        Me.SwLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel27.ZControlId = 0
        '
        'txtOrdObsStart
        '
        Me.txtOrdObsStart.BackColor = System.Drawing.Color.White
        Me.txtOrdObsStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdObsStart.Location = New System.Drawing.Point(174, 104)
        Me.txtOrdObsStart.Name = "txtOrdObsStart"
        Me.txtOrdObsStart.ReadOnly = True
        Me.txtOrdObsStart.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdObsStart.TabIndex = 95
        Me.txtOrdObsStart.Z_Val_FieldReference = Nothing
        Me.txtOrdObsStart.Z_Val_MaskEdit = ""
        Me.txtOrdObsStart.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdObsStart.Z_Val_Required = False
        Me.txtOrdObsStart.Z_Val_ShowErrorIcon = False
        Me.txtOrdObsStart.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdObsStart.Z_Val_ValidText = Nothing
        Me.txtOrdObsStart.ZColumnName = "first_name"
        Me.txtOrdObsStart.ZControlId = 0
        Me.txtOrdObsStart.ZDataType = Nothing
        Me.txtOrdObsStart.ZIsKey = False
        Me.txtOrdObsStart.ZNotesMiscKey = False
        Me.txtOrdObsStart.ZScreenPartId = 0
        Me.txtOrdObsStart.ZTableName = Nothing
        '
        'txtOrdRelevantInfo
        '
        Me.txtOrdRelevantInfo.BackColor = System.Drawing.Color.White
        Me.txtOrdRelevantInfo.Location = New System.Drawing.Point(174, 233)
        Me.txtOrdRelevantInfo.MaxLength = 40
        Me.txtOrdRelevantInfo.Name = "txtOrdRelevantInfo"
        Me.txtOrdRelevantInfo.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdRelevantInfo.TabIndex = 102
        Me.txtOrdRelevantInfo.Z_Val_FieldReference = Nothing
        Me.txtOrdRelevantInfo.Z_Val_MaskEdit = ""
        Me.txtOrdRelevantInfo.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdRelevantInfo.Z_Val_Required = False
        Me.txtOrdRelevantInfo.Z_Val_ShowErrorIcon = False
        Me.txtOrdRelevantInfo.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdRelevantInfo.Z_Val_ValidText = Nothing
        Me.txtOrdRelevantInfo.ZColumnName = "abnormal_flag"
        Me.txtOrdRelevantInfo.ZControlId = 0
        Me.txtOrdRelevantInfo.ZDataType = Nothing
        Me.txtOrdRelevantInfo.ZIsKey = False
        Me.txtOrdRelevantInfo.ZNotesMiscKey = False
        Me.txtOrdRelevantInfo.ZScreenPartId = 0
        Me.txtOrdRelevantInfo.ZTableName = Nothing
        '
        'txtOrdPlacerNumber
        '
        Me.txtOrdPlacerNumber.BackColor = System.Drawing.Color.White
        Me.txtOrdPlacerNumber.Location = New System.Drawing.Point(174, 8)
        Me.txtOrdPlacerNumber.Name = "txtOrdPlacerNumber"
        Me.txtOrdPlacerNumber.ReadOnly = True
        Me.txtOrdPlacerNumber.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPlacerNumber.TabIndex = 92
        Me.txtOrdPlacerNumber.Z_Val_FieldReference = Nothing
        Me.txtOrdPlacerNumber.Z_Val_MaskEdit = ""
        Me.txtOrdPlacerNumber.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPlacerNumber.Z_Val_Required = False
        Me.txtOrdPlacerNumber.Z_Val_ShowErrorIcon = False
        Me.txtOrdPlacerNumber.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPlacerNumber.Z_Val_ValidText = Nothing
        Me.txtOrdPlacerNumber.ZColumnName = "first_name"
        Me.txtOrdPlacerNumber.ZControlId = 0
        Me.txtOrdPlacerNumber.ZDataType = Nothing
        Me.txtOrdPlacerNumber.ZIsKey = False
        Me.txtOrdPlacerNumber.ZNotesMiscKey = False
        Me.txtOrdPlacerNumber.ZScreenPartId = 0
        Me.txtOrdPlacerNumber.ZTableName = Nothing
        '
        'SwLabel28
        '
        Me.SwLabel28.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel28.Location = New System.Drawing.Point(6, 168)
        Me.SwLabel28.Name = "SwLabel28"
        Me.SwLabel28.Size = New System.Drawing.Size(139, 42)
        Me.SwLabel28.TabIndex = 100
        Me.SwLabel28.Text = "Result Report/ Status Change:"
        Me.SwLabel28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel28.ZControlId = 0
        '
        'lblOrdPlacerNumber
        '
        Me.lblOrdPlacerNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblOrdPlacerNumber.Location = New System.Drawing.Point(6, 8)
        Me.lblOrdPlacerNumber.Name = "lblOrdPlacerNumber"
        Me.lblOrdPlacerNumber.Size = New System.Drawing.Size(162, 23)
        Me.lblOrdPlacerNumber.TabIndex = 91
        Me.lblOrdPlacerNumber.Text = "Placer Order Number:"
        Me.lblOrdPlacerNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrdPlacerNumber.ZControlId = 0
        '
        'txtOrdReportDt
        '
        Me.txtOrdReportDt.BackColor = System.Drawing.Color.White
        Me.txtOrdReportDt.Location = New System.Drawing.Point(173, 177)
        Me.txtOrdReportDt.Name = "txtOrdReportDt"
        Me.txtOrdReportDt.ReadOnly = True
        Me.txtOrdReportDt.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdReportDt.TabIndex = 99
        Me.txtOrdReportDt.Z_Val_FieldReference = Nothing
        Me.txtOrdReportDt.Z_Val_MaskEdit = ""
        Me.txtOrdReportDt.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdReportDt.Z_Val_Required = False
        Me.txtOrdReportDt.Z_Val_ShowErrorIcon = False
        Me.txtOrdReportDt.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdReportDt.Z_Val_ValidText = Nothing
        Me.txtOrdReportDt.ZColumnName = "first_name"
        Me.txtOrdReportDt.ZControlId = 0
        Me.txtOrdReportDt.ZDataType = Nothing
        Me.txtOrdReportDt.ZIsKey = False
        Me.txtOrdReportDt.ZNotesMiscKey = False
        Me.txtOrdReportDt.ZScreenPartId = 0
        Me.txtOrdReportDt.ZTableName = Nothing
        '
        'SwLabel30
        '
        Me.SwLabel30.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel30.Location = New System.Drawing.Point(6, 40)
        Me.SwLabel30.Name = "SwLabel30"
        Me.SwLabel30.Size = New System.Drawing.Size(151, 23)
        Me.SwLabel30.TabIndex = 90
        Me.SwLabel30.Text = "Filler Order Number:"
        Me.SwLabel30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel30.ZControlId = 0
        '
        'txtOrdFillerNumber
        '
        Me.txtOrdFillerNumber.BackColor = System.Drawing.Color.White
        Me.txtOrdFillerNumber.Location = New System.Drawing.Point(174, 40)
        Me.txtOrdFillerNumber.Name = "txtOrdFillerNumber"
        Me.txtOrdFillerNumber.ReadOnly = True
        Me.txtOrdFillerNumber.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdFillerNumber.TabIndex = 93
        Me.txtOrdFillerNumber.Z_Val_FieldReference = Nothing
        Me.txtOrdFillerNumber.Z_Val_MaskEdit = ""
        Me.txtOrdFillerNumber.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdFillerNumber.Z_Val_Required = False
        Me.txtOrdFillerNumber.Z_Val_ShowErrorIcon = False
        Me.txtOrdFillerNumber.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdFillerNumber.Z_Val_ValidText = Nothing
        Me.txtOrdFillerNumber.ZColumnName = "first_name"
        Me.txtOrdFillerNumber.ZControlId = 0
        Me.txtOrdFillerNumber.ZDataType = Nothing
        Me.txtOrdFillerNumber.ZIsKey = False
        Me.txtOrdFillerNumber.ZNotesMiscKey = False
        Me.txtOrdFillerNumber.ZScreenPartId = 0
        Me.txtOrdFillerNumber.ZTableName = Nothing
        '
        'SwLabel31
        '
        Me.SwLabel31.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel31.Location = New System.Drawing.Point(6, 72)
        Me.SwLabel31.Name = "SwLabel31"
        Me.SwLabel31.Size = New System.Drawing.Size(162, 23)
        Me.SwLabel31.TabIndex = 89
        Me.SwLabel31.Text = "Placer Group Number:"
        Me.SwLabel31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel31.ZControlId = 0
        '
        'txtOrdPoNumberIdent
        '
        Me.txtOrdPoNumberIdent.BackColor = System.Drawing.Color.White
        Me.txtOrdPoNumberIdent.Location = New System.Drawing.Point(646, 39)
        Me.txtOrdPoNumberIdent.Name = "txtOrdPoNumberIdent"
        Me.txtOrdPoNumberIdent.ReadOnly = True
        Me.txtOrdPoNumberIdent.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdPoNumberIdent.TabIndex = 98
        Me.txtOrdPoNumberIdent.Z_Val_FieldReference = Nothing
        Me.txtOrdPoNumberIdent.Z_Val_MaskEdit = ""
        Me.txtOrdPoNumberIdent.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdPoNumberIdent.Z_Val_Required = False
        Me.txtOrdPoNumberIdent.Z_Val_ShowErrorIcon = False
        Me.txtOrdPoNumberIdent.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdPoNumberIdent.Z_Val_ValidText = Nothing
        Me.txtOrdPoNumberIdent.ZColumnName = "first_name"
        Me.txtOrdPoNumberIdent.ZControlId = 0
        Me.txtOrdPoNumberIdent.ZDataType = Nothing
        Me.txtOrdPoNumberIdent.ZIsKey = False
        Me.txtOrdPoNumberIdent.ZNotesMiscKey = False
        Me.txtOrdPoNumberIdent.ZScreenPartId = 0
        Me.txtOrdPoNumberIdent.ZTableName = Nothing
        '
        'SwLabel32
        '
        Me.SwLabel32.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel32.Location = New System.Drawing.Point(6, 104)
        Me.SwLabel32.Name = "SwLabel32"
        Me.SwLabel32.Size = New System.Drawing.Size(151, 23)
        Me.SwLabel32.TabIndex = 88
        Me.SwLabel32.Text = "Observation Start:"
        Me.SwLabel32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel32.ZControlId = 0
        '
        'txtOrdGroupNumber
        '
        Me.txtOrdGroupNumber.BackColor = System.Drawing.Color.White
        Me.txtOrdGroupNumber.Location = New System.Drawing.Point(174, 72)
        Me.txtOrdGroupNumber.Name = "txtOrdGroupNumber"
        Me.txtOrdGroupNumber.ReadOnly = True
        Me.txtOrdGroupNumber.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdGroupNumber.TabIndex = 94
        Me.txtOrdGroupNumber.Z_Val_FieldReference = Nothing
        Me.txtOrdGroupNumber.Z_Val_MaskEdit = ""
        Me.txtOrdGroupNumber.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdGroupNumber.Z_Val_Required = False
        Me.txtOrdGroupNumber.Z_Val_ShowErrorIcon = False
        Me.txtOrdGroupNumber.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdGroupNumber.Z_Val_ValidText = Nothing
        Me.txtOrdGroupNumber.ZColumnName = "first_name"
        Me.txtOrdGroupNumber.ZControlId = 0
        Me.txtOrdGroupNumber.ZDataType = Nothing
        Me.txtOrdGroupNumber.ZIsKey = False
        Me.txtOrdGroupNumber.ZNotesMiscKey = False
        Me.txtOrdGroupNumber.ZScreenPartId = 0
        Me.txtOrdGroupNumber.ZTableName = Nothing
        '
        'SwLabel33
        '
        Me.SwLabel33.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel33.Location = New System.Drawing.Point(6, 136)
        Me.SwLabel33.Name = "SwLabel33"
        Me.SwLabel33.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel33.TabIndex = 87
        Me.SwLabel33.Text = "Observation End:"
        Me.SwLabel33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel33.ZControlId = 0
        '
        'txtOrdResultStatus
        '
        Me.txtOrdResultStatus.BackColor = System.Drawing.Color.White
        Me.txtOrdResultStatus.Location = New System.Drawing.Point(174, 269)
        Me.txtOrdResultStatus.Name = "txtOrdResultStatus"
        Me.txtOrdResultStatus.ReadOnly = True
        Me.txtOrdResultStatus.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdResultStatus.TabIndex = 97
        Me.txtOrdResultStatus.Z_Val_FieldReference = Nothing
        Me.txtOrdResultStatus.Z_Val_MaskEdit = ""
        Me.txtOrdResultStatus.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdResultStatus.Z_Val_Required = False
        Me.txtOrdResultStatus.Z_Val_ShowErrorIcon = False
        Me.txtOrdResultStatus.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdResultStatus.Z_Val_ValidText = Nothing
        Me.txtOrdResultStatus.ZColumnName = "first_name"
        Me.txtOrdResultStatus.ZControlId = 0
        Me.txtOrdResultStatus.ZDataType = Nothing
        Me.txtOrdResultStatus.ZIsKey = False
        Me.txtOrdResultStatus.ZNotesMiscKey = False
        Me.txtOrdResultStatus.ZScreenPartId = 0
        Me.txtOrdResultStatus.ZTableName = Nothing
        '
        'txtOrdObsEnd
        '
        Me.txtOrdObsEnd.BackColor = System.Drawing.Color.White
        Me.txtOrdObsEnd.Location = New System.Drawing.Point(174, 136)
        Me.txtOrdObsEnd.Name = "txtOrdObsEnd"
        Me.txtOrdObsEnd.ReadOnly = True
        Me.txtOrdObsEnd.Size = New System.Drawing.Size(270, 24)
        Me.txtOrdObsEnd.TabIndex = 96
        Me.txtOrdObsEnd.Z_Val_FieldReference = Nothing
        Me.txtOrdObsEnd.Z_Val_MaskEdit = ""
        Me.txtOrdObsEnd.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOrdObsEnd.Z_Val_Required = False
        Me.txtOrdObsEnd.Z_Val_ShowErrorIcon = False
        Me.txtOrdObsEnd.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOrdObsEnd.Z_Val_ValidText = Nothing
        Me.txtOrdObsEnd.ZColumnName = "first_name"
        Me.txtOrdObsEnd.ZControlId = 0
        Me.txtOrdObsEnd.ZDataType = Nothing
        Me.txtOrdObsEnd.ZIsKey = False
        Me.txtOrdObsEnd.ZNotesMiscKey = False
        Me.txtOrdObsEnd.ZScreenPartId = 0
        Me.txtOrdObsEnd.ZTableName = Nothing
        '
        'SwLabel34
        '
        Me.SwLabel34.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel34.Location = New System.Drawing.Point(6, 269)
        Me.SwLabel34.Name = "SwLabel34"
        Me.SwLabel34.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel34.TabIndex = 86
        Me.SwLabel34.Text = "Result Status:"
        Me.SwLabel34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel34.ZControlId = 0
        '
        'SwLabel35
        '
        Me.SwLabel35.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel35.Location = New System.Drawing.Point(488, 39)
        Me.SwLabel35.Name = "SwLabel35"
        Me.SwLabel35.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel35.TabIndex = 85
        Me.SwLabel35.Text = "Number Identifier:"
        Me.SwLabel35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel35.ZControlId = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtPOCounty)
        Me.TabPage3.Controls.Add(Me.SwLabel70)
        Me.TabPage3.Controls.Add(Me.txtDirFirstName)
        Me.TabPage3.Controls.Add(Me.SwLabel29)
        Me.TabPage3.Controls.Add(Me.txtDirIdentifierType)
        Me.TabPage3.Controls.Add(Me.lblIdentifierType)
        Me.TabPage3.Controls.Add(Me.txtDirUniversalType)
        Me.TabPage3.Controls.Add(Me.SwLabel58)
        Me.TabPage3.Controls.Add(Me.txtDirUniversalId)
        Me.TabPage3.Controls.Add(Me.SwLabel59)
        Me.TabPage3.Controls.Add(Me.txtDirNamespace)
        Me.TabPage3.Controls.Add(Me.SwLabel63)
        Me.TabPage3.Controls.Add(Me.txtDirSuffix)
        Me.TabPage3.Controls.Add(Me.txtDirPrefix)
        Me.TabPage3.Controls.Add(Me.SwLabel64)
        Me.TabPage3.Controls.Add(Me.SwLabel65)
        Me.TabPage3.Controls.Add(Me.txtDirMiddle)
        Me.TabPage3.Controls.Add(Me.SwLabel66)
        Me.TabPage3.Controls.Add(Me.txtDirIdentifier)
        Me.TabPage3.Controls.Add(Me.SwLabel67)
        Me.TabPage3.Controls.Add(Me.txtDirLastName)
        Me.TabPage3.Controls.Add(Me.SwLabel68)
        Me.TabPage3.Controls.Add(Me.txtPOIndentifierType)
        Me.TabPage3.Controls.Add(Me.SwLabel1)
        Me.TabPage3.Controls.Add(Me.txtPOUniversalType)
        Me.TabPage3.Controls.Add(Me.SwLabel3)
        Me.TabPage3.Controls.Add(Me.txtPOUniversalId)
        Me.TabPage3.Controls.Add(Me.SwLabel19)
        Me.TabPage3.Controls.Add(Me.txtPONamespace)
        Me.TabPage3.Controls.Add(Me.SwLabel47)
        Me.TabPage3.Controls.Add(Me.SwLabel45)
        Me.TabPage3.Controls.Add(Me.txtPOCountry)
        Me.TabPage3.Controls.Add(Me.SwLabel46)
        Me.TabPage3.Controls.Add(Me.SwLabel44)
        Me.TabPage3.Controls.Add(Me.txtPOName)
        Me.TabPage3.Controls.Add(Me.SwLabel4)
        Me.TabPage3.Controls.Add(Me.txtPOAddress)
        Me.TabPage3.Controls.Add(Me.SwLabel5)
        Me.TabPage3.Controls.Add(Me.txtPOOtherDesignation)
        Me.TabPage3.Controls.Add(Me.txtPOZip)
        Me.TabPage3.Controls.Add(Me.SwLabel6)
        Me.TabPage3.Controls.Add(Me.SwLabel2)
        Me.TabPage3.Controls.Add(Me.SwLabel7)
        Me.TabPage3.Controls.Add(Me.txtPOState)
        Me.TabPage3.Controls.Add(Me.txtPOIdentifier)
        Me.TabPage3.Controls.Add(Me.txtPOCity)
        Me.TabPage3.Controls.Add(Me.SwLabel8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(924, 485)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Performing Organization"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtPOCounty
        '
        Me.txtPOCounty.BackColor = System.Drawing.Color.White
        Me.txtPOCounty.Location = New System.Drawing.Point(156, 169)
        Me.txtPOCounty.Name = "txtPOCounty"
        Me.txtPOCounty.ReadOnly = True
        Me.txtPOCounty.Size = New System.Drawing.Size(66, 24)
        Me.txtPOCounty.TabIndex = 70
        Me.txtPOCounty.Z_Val_FieldReference = Nothing
        Me.txtPOCounty.Z_Val_MaskEdit = ""
        Me.txtPOCounty.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOCounty.Z_Val_Required = False
        Me.txtPOCounty.Z_Val_ShowErrorIcon = False
        Me.txtPOCounty.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOCounty.Z_Val_ValidText = Nothing
        Me.txtPOCounty.ZColumnName = "first_name"
        Me.txtPOCounty.ZControlId = 0
        Me.txtPOCounty.ZDataType = Nothing
        Me.txtPOCounty.ZIsKey = False
        Me.txtPOCounty.ZNotesMiscKey = False
        Me.txtPOCounty.ZScreenPartId = 0
        Me.txtPOCounty.ZTableName = Nothing
        '
        'SwLabel70
        '
        Me.SwLabel70.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel70.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel70.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel70.Location = New System.Drawing.Point(468, 9)
        Me.SwLabel70.Name = "SwLabel70"
        Me.SwLabel70.Size = New System.Drawing.Size(210, 23)
        Me.SwLabel70.TabIndex = 137
        Me.SwLabel70.Text = "Medical Director"
        Me.SwLabel70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel70.ZControlId = 0
        '
        'txtDirFirstName
        '
        Me.txtDirFirstName.BackColor = System.Drawing.Color.White
        Me.txtDirFirstName.Location = New System.Drawing.Point(618, 72)
        Me.txtDirFirstName.Name = "txtDirFirstName"
        Me.txtDirFirstName.ReadOnly = True
        Me.txtDirFirstName.Size = New System.Drawing.Size(296, 24)
        Me.txtDirFirstName.TabIndex = 136
        Me.txtDirFirstName.Z_Val_FieldReference = Nothing
        Me.txtDirFirstName.Z_Val_MaskEdit = ""
        Me.txtDirFirstName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirFirstName.Z_Val_Required = False
        Me.txtDirFirstName.Z_Val_ShowErrorIcon = False
        Me.txtDirFirstName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirFirstName.Z_Val_ValidText = Nothing
        Me.txtDirFirstName.ZColumnName = "first_name"
        Me.txtDirFirstName.ZControlId = 0
        Me.txtDirFirstName.ZDataType = Nothing
        Me.txtDirFirstName.ZIsKey = False
        Me.txtDirFirstName.ZNotesMiscKey = False
        Me.txtDirFirstName.ZScreenPartId = 0
        Me.txtDirFirstName.ZTableName = Nothing
        '
        'SwLabel29
        '
        Me.SwLabel29.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel29.Location = New System.Drawing.Point(469, 72)
        Me.SwLabel29.Name = "SwLabel29"
        Me.SwLabel29.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel29.TabIndex = 135
        Me.SwLabel29.Text = "First Name:"
        Me.SwLabel29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel29.ZControlId = 0
        '
        'txtDirIdentifierType
        '
        Me.txtDirIdentifierType.BackColor = System.Drawing.Color.White
        Me.txtDirIdentifierType.Location = New System.Drawing.Point(618, 323)
        Me.txtDirIdentifierType.Name = "txtDirIdentifierType"
        Me.txtDirIdentifierType.ReadOnly = True
        Me.txtDirIdentifierType.Size = New System.Drawing.Size(296, 24)
        Me.txtDirIdentifierType.TabIndex = 134
        Me.txtDirIdentifierType.Z_Val_FieldReference = Nothing
        Me.txtDirIdentifierType.Z_Val_MaskEdit = ""
        Me.txtDirIdentifierType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirIdentifierType.Z_Val_Required = False
        Me.txtDirIdentifierType.Z_Val_ShowErrorIcon = False
        Me.txtDirIdentifierType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirIdentifierType.Z_Val_ValidText = Nothing
        Me.txtDirIdentifierType.ZColumnName = "first_name"
        Me.txtDirIdentifierType.ZControlId = 0
        Me.txtDirIdentifierType.ZDataType = Nothing
        Me.txtDirIdentifierType.ZIsKey = False
        Me.txtDirIdentifierType.ZNotesMiscKey = False
        Me.txtDirIdentifierType.ZScreenPartId = 0
        Me.txtDirIdentifierType.ZTableName = Nothing
        '
        'lblIdentifierType
        '
        Me.lblIdentifierType.BackColor = System.Drawing.Color.Transparent
        Me.lblIdentifierType.Location = New System.Drawing.Point(469, 323)
        Me.lblIdentifierType.Name = "lblIdentifierType"
        Me.lblIdentifierType.Size = New System.Drawing.Size(152, 24)
        Me.lblIdentifierType.TabIndex = 133
        Me.lblIdentifierType.Text = "Identifier Type Code:"
        Me.lblIdentifierType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIdentifierType.ZControlId = 0
        '
        'txtDirUniversalType
        '
        Me.txtDirUniversalType.BackColor = System.Drawing.Color.White
        Me.txtDirUniversalType.Location = New System.Drawing.Point(618, 285)
        Me.txtDirUniversalType.Name = "txtDirUniversalType"
        Me.txtDirUniversalType.ReadOnly = True
        Me.txtDirUniversalType.Size = New System.Drawing.Size(296, 24)
        Me.txtDirUniversalType.TabIndex = 130
        Me.txtDirUniversalType.Z_Val_FieldReference = Nothing
        Me.txtDirUniversalType.Z_Val_MaskEdit = ""
        Me.txtDirUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirUniversalType.Z_Val_Required = False
        Me.txtDirUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtDirUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirUniversalType.Z_Val_ValidText = Nothing
        Me.txtDirUniversalType.ZColumnName = "first_name"
        Me.txtDirUniversalType.ZControlId = 0
        Me.txtDirUniversalType.ZDataType = Nothing
        Me.txtDirUniversalType.ZIsKey = False
        Me.txtDirUniversalType.ZNotesMiscKey = False
        Me.txtDirUniversalType.ZScreenPartId = 0
        Me.txtDirUniversalType.ZTableName = Nothing
        '
        'SwLabel58
        '
        Me.SwLabel58.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel58.Location = New System.Drawing.Point(469, 285)
        Me.SwLabel58.Name = "SwLabel58"
        Me.SwLabel58.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel58.TabIndex = 129
        Me.SwLabel58.Text = "Universal Id Type:"
        Me.SwLabel58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel58.ZControlId = 0
        '
        'txtDirUniversalId
        '
        Me.txtDirUniversalId.BackColor = System.Drawing.Color.White
        Me.txtDirUniversalId.Location = New System.Drawing.Point(618, 255)
        Me.txtDirUniversalId.Name = "txtDirUniversalId"
        Me.txtDirUniversalId.ReadOnly = True
        Me.txtDirUniversalId.Size = New System.Drawing.Size(296, 24)
        Me.txtDirUniversalId.TabIndex = 128
        Me.txtDirUniversalId.Z_Val_FieldReference = Nothing
        Me.txtDirUniversalId.Z_Val_MaskEdit = ""
        Me.txtDirUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirUniversalId.Z_Val_Required = False
        Me.txtDirUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtDirUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirUniversalId.Z_Val_ValidText = Nothing
        Me.txtDirUniversalId.ZColumnName = "first_name"
        Me.txtDirUniversalId.ZControlId = 0
        Me.txtDirUniversalId.ZDataType = Nothing
        Me.txtDirUniversalId.ZIsKey = False
        Me.txtDirUniversalId.ZNotesMiscKey = False
        Me.txtDirUniversalId.ZScreenPartId = 0
        Me.txtDirUniversalId.ZTableName = Nothing
        '
        'SwLabel59
        '
        Me.SwLabel59.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel59.Location = New System.Drawing.Point(469, 255)
        Me.SwLabel59.Name = "SwLabel59"
        Me.SwLabel59.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel59.TabIndex = 127
        Me.SwLabel59.Text = "Universal Id:"
        Me.SwLabel59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel59.ZControlId = 0
        '
        'txtDirNamespace
        '
        Me.txtDirNamespace.BackColor = System.Drawing.Color.White
        Me.txtDirNamespace.Location = New System.Drawing.Point(617, 225)
        Me.txtDirNamespace.Name = "txtDirNamespace"
        Me.txtDirNamespace.ReadOnly = True
        Me.txtDirNamespace.Size = New System.Drawing.Size(296, 24)
        Me.txtDirNamespace.TabIndex = 126
        Me.txtDirNamespace.Z_Val_FieldReference = Nothing
        Me.txtDirNamespace.Z_Val_MaskEdit = ""
        Me.txtDirNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirNamespace.Z_Val_Required = False
        Me.txtDirNamespace.Z_Val_ShowErrorIcon = False
        Me.txtDirNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirNamespace.Z_Val_ValidText = Nothing
        Me.txtDirNamespace.ZColumnName = "first_name"
        Me.txtDirNamespace.ZControlId = 0
        Me.txtDirNamespace.ZDataType = Nothing
        Me.txtDirNamespace.ZIsKey = False
        Me.txtDirNamespace.ZNotesMiscKey = False
        Me.txtDirNamespace.ZScreenPartId = 0
        Me.txtDirNamespace.ZTableName = Nothing
        '
        'SwLabel63
        '
        Me.SwLabel63.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel63.Location = New System.Drawing.Point(468, 225)
        Me.SwLabel63.Name = "SwLabel63"
        Me.SwLabel63.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel63.TabIndex = 125
        Me.SwLabel63.Text = "Namespace Id:"
        Me.SwLabel63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel63.ZControlId = 0
        '
        'txtDirSuffix
        '
        Me.txtDirSuffix.BackColor = System.Drawing.Color.White
        Me.txtDirSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirSuffix.Location = New System.Drawing.Point(618, 165)
        Me.txtDirSuffix.Name = "txtDirSuffix"
        Me.txtDirSuffix.ReadOnly = True
        Me.txtDirSuffix.Size = New System.Drawing.Size(296, 24)
        Me.txtDirSuffix.TabIndex = 123
        Me.txtDirSuffix.Z_Val_FieldReference = Nothing
        Me.txtDirSuffix.Z_Val_MaskEdit = ""
        Me.txtDirSuffix.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirSuffix.Z_Val_Required = False
        Me.txtDirSuffix.Z_Val_ShowErrorIcon = False
        Me.txtDirSuffix.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirSuffix.Z_Val_ValidText = Nothing
        Me.txtDirSuffix.ZColumnName = "first_name"
        Me.txtDirSuffix.ZControlId = 0
        Me.txtDirSuffix.ZDataType = Nothing
        Me.txtDirSuffix.ZIsKey = False
        Me.txtDirSuffix.ZNotesMiscKey = False
        Me.txtDirSuffix.ZScreenPartId = 0
        Me.txtDirSuffix.ZTableName = Nothing
        '
        'txtDirPrefix
        '
        Me.txtDirPrefix.BackColor = System.Drawing.Color.White
        Me.txtDirPrefix.Location = New System.Drawing.Point(618, 42)
        Me.txtDirPrefix.Name = "txtDirPrefix"
        Me.txtDirPrefix.ReadOnly = True
        Me.txtDirPrefix.Size = New System.Drawing.Size(296, 24)
        Me.txtDirPrefix.TabIndex = 120
        Me.txtDirPrefix.Z_Val_FieldReference = Nothing
        Me.txtDirPrefix.Z_Val_MaskEdit = ""
        Me.txtDirPrefix.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirPrefix.Z_Val_Required = False
        Me.txtDirPrefix.Z_Val_ShowErrorIcon = False
        Me.txtDirPrefix.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirPrefix.Z_Val_ValidText = Nothing
        Me.txtDirPrefix.ZColumnName = "first_name"
        Me.txtDirPrefix.ZControlId = 0
        Me.txtDirPrefix.ZDataType = Nothing
        Me.txtDirPrefix.ZIsKey = False
        Me.txtDirPrefix.ZNotesMiscKey = False
        Me.txtDirPrefix.ZScreenPartId = 0
        Me.txtDirPrefix.ZTableName = Nothing
        '
        'SwLabel64
        '
        Me.SwLabel64.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel64.Location = New System.Drawing.Point(469, 42)
        Me.SwLabel64.Name = "SwLabel64"
        Me.SwLabel64.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel64.TabIndex = 119
        Me.SwLabel64.Text = "Prefix:"
        Me.SwLabel64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel64.ZControlId = 0
        '
        'SwLabel65
        '
        Me.SwLabel65.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel65.Location = New System.Drawing.Point(469, 101)
        Me.SwLabel65.Name = "SwLabel65"
        Me.SwLabel65.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel65.TabIndex = 118
        Me.SwLabel65.Text = "Middle Name:"
        Me.SwLabel65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel65.ZControlId = 0
        '
        'txtDirMiddle
        '
        Me.txtDirMiddle.BackColor = System.Drawing.Color.White
        Me.txtDirMiddle.Location = New System.Drawing.Point(618, 101)
        Me.txtDirMiddle.Name = "txtDirMiddle"
        Me.txtDirMiddle.ReadOnly = True
        Me.txtDirMiddle.Size = New System.Drawing.Size(296, 24)
        Me.txtDirMiddle.TabIndex = 121
        Me.txtDirMiddle.Z_Val_FieldReference = Nothing
        Me.txtDirMiddle.Z_Val_MaskEdit = ""
        Me.txtDirMiddle.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirMiddle.Z_Val_Required = False
        Me.txtDirMiddle.Z_Val_ShowErrorIcon = False
        Me.txtDirMiddle.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirMiddle.Z_Val_ValidText = Nothing
        Me.txtDirMiddle.ZColumnName = "first_name"
        Me.txtDirMiddle.ZControlId = 0
        Me.txtDirMiddle.ZDataType = Nothing
        Me.txtDirMiddle.ZIsKey = False
        Me.txtDirMiddle.ZNotesMiscKey = False
        Me.txtDirMiddle.ZScreenPartId = 0
        Me.txtDirMiddle.ZTableName = Nothing
        '
        'SwLabel66
        '
        Me.SwLabel66.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel66.Location = New System.Drawing.Point(469, 133)
        Me.SwLabel66.Name = "SwLabel66"
        Me.SwLabel66.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel66.TabIndex = 117
        Me.SwLabel66.Text = "Last Name:"
        Me.SwLabel66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel66.ZControlId = 0
        '
        'txtDirIdentifier
        '
        Me.txtDirIdentifier.BackColor = System.Drawing.Color.White
        Me.txtDirIdentifier.Location = New System.Drawing.Point(618, 195)
        Me.txtDirIdentifier.Name = "txtDirIdentifier"
        Me.txtDirIdentifier.ReadOnly = True
        Me.txtDirIdentifier.Size = New System.Drawing.Size(296, 24)
        Me.txtDirIdentifier.TabIndex = 124
        Me.txtDirIdentifier.Z_Val_FieldReference = Nothing
        Me.txtDirIdentifier.Z_Val_MaskEdit = ""
        Me.txtDirIdentifier.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirIdentifier.Z_Val_Required = False
        Me.txtDirIdentifier.Z_Val_ShowErrorIcon = False
        Me.txtDirIdentifier.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirIdentifier.Z_Val_ValidText = Nothing
        Me.txtDirIdentifier.ZColumnName = "first_name"
        Me.txtDirIdentifier.ZControlId = 0
        Me.txtDirIdentifier.ZDataType = Nothing
        Me.txtDirIdentifier.ZIsKey = False
        Me.txtDirIdentifier.ZNotesMiscKey = False
        Me.txtDirIdentifier.ZScreenPartId = 0
        Me.txtDirIdentifier.ZTableName = Nothing
        '
        'SwLabel67
        '
        Me.SwLabel67.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel67.Location = New System.Drawing.Point(469, 165)
        Me.SwLabel67.Name = "SwLabel67"
        Me.SwLabel67.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel67.TabIndex = 116
        Me.SwLabel67.Text = "Suffix:"
        Me.SwLabel67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel67.ZControlId = 0
        '
        'txtDirLastName
        '
        Me.txtDirLastName.BackColor = System.Drawing.Color.White
        Me.txtDirLastName.Location = New System.Drawing.Point(618, 133)
        Me.txtDirLastName.Name = "txtDirLastName"
        Me.txtDirLastName.ReadOnly = True
        Me.txtDirLastName.Size = New System.Drawing.Size(296, 24)
        Me.txtDirLastName.TabIndex = 122
        Me.txtDirLastName.Z_Val_FieldReference = Nothing
        Me.txtDirLastName.Z_Val_MaskEdit = ""
        Me.txtDirLastName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtDirLastName.Z_Val_Required = False
        Me.txtDirLastName.Z_Val_ShowErrorIcon = False
        Me.txtDirLastName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtDirLastName.Z_Val_ValidText = Nothing
        Me.txtDirLastName.ZColumnName = "first_name"
        Me.txtDirLastName.ZControlId = 0
        Me.txtDirLastName.ZDataType = Nothing
        Me.txtDirLastName.ZIsKey = False
        Me.txtDirLastName.ZNotesMiscKey = False
        Me.txtDirLastName.ZScreenPartId = 0
        Me.txtDirLastName.ZTableName = Nothing
        '
        'SwLabel68
        '
        Me.SwLabel68.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel68.Location = New System.Drawing.Point(469, 195)
        Me.SwLabel68.Name = "SwLabel68"
        Me.SwLabel68.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel68.TabIndex = 115
        Me.SwLabel68.Text = "Identifier:"
        Me.SwLabel68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel68.ZControlId = 0
        '
        'txtPOIndentifierType
        '
        Me.txtPOIndentifierType.BackColor = System.Drawing.Color.White
        Me.txtPOIndentifierType.Location = New System.Drawing.Point(157, 323)
        Me.txtPOIndentifierType.Name = "txtPOIndentifierType"
        Me.txtPOIndentifierType.ReadOnly = True
        Me.txtPOIndentifierType.Size = New System.Drawing.Size(299, 24)
        Me.txtPOIndentifierType.TabIndex = 92
        Me.txtPOIndentifierType.Z_Val_FieldReference = Nothing
        Me.txtPOIndentifierType.Z_Val_MaskEdit = ""
        Me.txtPOIndentifierType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOIndentifierType.Z_Val_Required = False
        Me.txtPOIndentifierType.Z_Val_ShowErrorIcon = False
        Me.txtPOIndentifierType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOIndentifierType.Z_Val_ValidText = Nothing
        Me.txtPOIndentifierType.ZColumnName = "first_name"
        Me.txtPOIndentifierType.ZControlId = 0
        Me.txtPOIndentifierType.ZDataType = Nothing
        Me.txtPOIndentifierType.ZIsKey = False
        Me.txtPOIndentifierType.ZNotesMiscKey = False
        Me.txtPOIndentifierType.ZScreenPartId = 0
        Me.txtPOIndentifierType.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(6, 323)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel1.TabIndex = 91
        Me.SwLabel1.Text = "Identifier Type Code:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtPOUniversalType
        '
        Me.txtPOUniversalType.BackColor = System.Drawing.Color.White
        Me.txtPOUniversalType.Location = New System.Drawing.Point(157, 293)
        Me.txtPOUniversalType.Name = "txtPOUniversalType"
        Me.txtPOUniversalType.ReadOnly = True
        Me.txtPOUniversalType.Size = New System.Drawing.Size(299, 24)
        Me.txtPOUniversalType.TabIndex = 90
        Me.txtPOUniversalType.Z_Val_FieldReference = Nothing
        Me.txtPOUniversalType.Z_Val_MaskEdit = ""
        Me.txtPOUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOUniversalType.Z_Val_Required = False
        Me.txtPOUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtPOUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOUniversalType.Z_Val_ValidText = Nothing
        Me.txtPOUniversalType.ZColumnName = "first_name"
        Me.txtPOUniversalType.ZControlId = 0
        Me.txtPOUniversalType.ZDataType = Nothing
        Me.txtPOUniversalType.ZIsKey = False
        Me.txtPOUniversalType.ZNotesMiscKey = False
        Me.txtPOUniversalType.ZScreenPartId = 0
        Me.txtPOUniversalType.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(6, 293)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel3.TabIndex = 89
        Me.SwLabel3.Text = "Universal Id Type:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'txtPOUniversalId
        '
        Me.txtPOUniversalId.BackColor = System.Drawing.Color.White
        Me.txtPOUniversalId.Location = New System.Drawing.Point(157, 263)
        Me.txtPOUniversalId.Name = "txtPOUniversalId"
        Me.txtPOUniversalId.ReadOnly = True
        Me.txtPOUniversalId.Size = New System.Drawing.Size(299, 24)
        Me.txtPOUniversalId.TabIndex = 88
        Me.txtPOUniversalId.Z_Val_FieldReference = Nothing
        Me.txtPOUniversalId.Z_Val_MaskEdit = ""
        Me.txtPOUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOUniversalId.Z_Val_Required = False
        Me.txtPOUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtPOUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOUniversalId.Z_Val_ValidText = Nothing
        Me.txtPOUniversalId.ZColumnName = "first_name"
        Me.txtPOUniversalId.ZControlId = 0
        Me.txtPOUniversalId.ZDataType = Nothing
        Me.txtPOUniversalId.ZIsKey = False
        Me.txtPOUniversalId.ZNotesMiscKey = False
        Me.txtPOUniversalId.ZScreenPartId = 0
        Me.txtPOUniversalId.ZTableName = Nothing
        '
        'SwLabel19
        '
        Me.SwLabel19.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel19.Location = New System.Drawing.Point(6, 263)
        Me.SwLabel19.Name = "SwLabel19"
        Me.SwLabel19.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel19.TabIndex = 87
        Me.SwLabel19.Text = "Universal Id:"
        Me.SwLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel19.ZControlId = 0
        '
        'txtPONamespace
        '
        Me.txtPONamespace.BackColor = System.Drawing.Color.White
        Me.txtPONamespace.Location = New System.Drawing.Point(156, 233)
        Me.txtPONamespace.Name = "txtPONamespace"
        Me.txtPONamespace.ReadOnly = True
        Me.txtPONamespace.Size = New System.Drawing.Size(299, 24)
        Me.txtPONamespace.TabIndex = 86
        Me.txtPONamespace.Z_Val_FieldReference = Nothing
        Me.txtPONamespace.Z_Val_MaskEdit = ""
        Me.txtPONamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPONamespace.Z_Val_Required = False
        Me.txtPONamespace.Z_Val_ShowErrorIcon = False
        Me.txtPONamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPONamespace.Z_Val_ValidText = Nothing
        Me.txtPONamespace.ZColumnName = "first_name"
        Me.txtPONamespace.ZControlId = 0
        Me.txtPONamespace.ZDataType = Nothing
        Me.txtPONamespace.ZIsKey = False
        Me.txtPONamespace.ZNotesMiscKey = False
        Me.txtPONamespace.ZScreenPartId = 0
        Me.txtPONamespace.ZTableName = Nothing
        '
        'SwLabel47
        '
        Me.SwLabel47.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel47.Location = New System.Drawing.Point(5, 233)
        Me.SwLabel47.Name = "SwLabel47"
        Me.SwLabel47.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel47.TabIndex = 85
        Me.SwLabel47.Text = "Namespace Id:"
        Me.SwLabel47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel47.ZControlId = 0
        '
        'SwLabel45
        '
        Me.SwLabel45.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel45.Location = New System.Drawing.Point(7, 170)
        Me.SwLabel45.Name = "SwLabel45"
        Me.SwLabel45.Size = New System.Drawing.Size(151, 23)
        Me.SwLabel45.TabIndex = 68
        Me.SwLabel45.Text = "County/Parsih Code:"
        Me.SwLabel45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel45.ZControlId = 0
        '
        'txtPOCountry
        '
        Me.txtPOCountry.BackColor = System.Drawing.Color.White
        Me.txtPOCountry.Location = New System.Drawing.Point(356, 169)
        Me.txtPOCountry.Name = "txtPOCountry"
        Me.txtPOCountry.ReadOnly = True
        Me.txtPOCountry.Size = New System.Drawing.Size(98, 24)
        Me.txtPOCountry.TabIndex = 71
        Me.txtPOCountry.Z_Val_FieldReference = Nothing
        Me.txtPOCountry.Z_Val_MaskEdit = ""
        Me.txtPOCountry.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOCountry.Z_Val_Required = False
        Me.txtPOCountry.Z_Val_ShowErrorIcon = False
        Me.txtPOCountry.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOCountry.Z_Val_ValidText = Nothing
        Me.txtPOCountry.ZColumnName = "first_name"
        Me.txtPOCountry.ZControlId = 0
        Me.txtPOCountry.ZDataType = Nothing
        Me.txtPOCountry.ZIsKey = False
        Me.txtPOCountry.ZNotesMiscKey = False
        Me.txtPOCountry.ZScreenPartId = 0
        Me.txtPOCountry.ZTableName = Nothing
        '
        'SwLabel46
        '
        Me.SwLabel46.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel46.Location = New System.Drawing.Point(276, 169)
        Me.SwLabel46.Name = "SwLabel46"
        Me.SwLabel46.Size = New System.Drawing.Size(83, 23)
        Me.SwLabel46.TabIndex = 69
        Me.SwLabel46.Text = "Country:"
        Me.SwLabel46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel46.ZControlId = 0
        '
        'SwLabel44
        '
        Me.SwLabel44.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel44.Location = New System.Drawing.Point(5, 38)
        Me.SwLabel44.Name = "SwLabel44"
        Me.SwLabel44.Size = New System.Drawing.Size(136, 23)
        Me.SwLabel44.TabIndex = 66
        Me.SwLabel44.Text = "Name:"
        Me.SwLabel44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel44.ZControlId = 0
        '
        'txtPOName
        '
        Me.txtPOName.BackColor = System.Drawing.Color.White
        Me.txtPOName.Location = New System.Drawing.Point(156, 38)
        Me.txtPOName.Name = "txtPOName"
        Me.txtPOName.ReadOnly = True
        Me.txtPOName.Size = New System.Drawing.Size(296, 24)
        Me.txtPOName.TabIndex = 67
        Me.txtPOName.Z_Val_FieldReference = Nothing
        Me.txtPOName.Z_Val_MaskEdit = ""
        Me.txtPOName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPOName.Z_Val_Required = False
        Me.txtPOName.Z_Val_ShowErrorIcon = False
        Me.txtPOName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPOName.Z_Val_ValidText = Nothing
        Me.txtPOName.ZColumnName = "first_name"
        Me.txtPOName.ZControlId = 0
        Me.txtPOName.ZDataType = Nothing
        Me.txtPOName.ZIsKey = False
        Me.txtPOName.ZNotesMiscKey = False
        Me.txtPOName.ZScreenPartId = 0
        Me.txtPOName.ZTableName = Nothing
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtOPFirstName)
        Me.TabPage4.Controls.Add(Me.SwLabel62)
        Me.TabPage4.Controls.Add(Me.txtOPIdentifierType)
        Me.TabPage4.Controls.Add(Me.SwLabel61)
        Me.TabPage4.Controls.Add(Me.txtOPNameType)
        Me.TabPage4.Controls.Add(Me.SwLabel48)
        Me.TabPage4.Controls.Add(Me.txtOPUniversalType)
        Me.TabPage4.Controls.Add(Me.SwLabel49)
        Me.TabPage4.Controls.Add(Me.txtOPUniversalId)
        Me.TabPage4.Controls.Add(Me.SwLabel50)
        Me.TabPage4.Controls.Add(Me.txtOPNamespace)
        Me.TabPage4.Controls.Add(Me.SwLabel51)
        Me.TabPage4.Controls.Add(Me.txtOPSuffix)
        Me.TabPage4.Controls.Add(Me.txtOPPrefix)
        Me.TabPage4.Controls.Add(Me.SwLabel54)
        Me.TabPage4.Controls.Add(Me.SwLabel55)
        Me.TabPage4.Controls.Add(Me.txtOPMiddle)
        Me.TabPage4.Controls.Add(Me.SwLabel56)
        Me.TabPage4.Controls.Add(Me.txtOPIdentifier)
        Me.TabPage4.Controls.Add(Me.SwLabel57)
        Me.TabPage4.Controls.Add(Me.txtOPLastName)
        Me.TabPage4.Controls.Add(Me.SwLabel60)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(924, 485)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ordering Provider"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtOPFirstName
        '
        Me.txtOPFirstName.BackColor = System.Drawing.Color.White
        Me.txtOPFirstName.Location = New System.Drawing.Point(174, 39)
        Me.txtOPFirstName.Name = "txtOPFirstName"
        Me.txtOPFirstName.ReadOnly = True
        Me.txtOPFirstName.Size = New System.Drawing.Size(296, 24)
        Me.txtOPFirstName.TabIndex = 114
        Me.txtOPFirstName.Z_Val_FieldReference = Nothing
        Me.txtOPFirstName.Z_Val_MaskEdit = ""
        Me.txtOPFirstName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPFirstName.Z_Val_Required = False
        Me.txtOPFirstName.Z_Val_ShowErrorIcon = False
        Me.txtOPFirstName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPFirstName.Z_Val_ValidText = Nothing
        Me.txtOPFirstName.ZColumnName = "first_name"
        Me.txtOPFirstName.ZControlId = 0
        Me.txtOPFirstName.ZDataType = Nothing
        Me.txtOPFirstName.ZIsKey = False
        Me.txtOPFirstName.ZNotesMiscKey = False
        Me.txtOPFirstName.ZScreenPartId = 0
        Me.txtOPFirstName.ZTableName = Nothing
        '
        'SwLabel62
        '
        Me.SwLabel62.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel62.Location = New System.Drawing.Point(6, 39)
        Me.SwLabel62.Name = "SwLabel62"
        Me.SwLabel62.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel62.TabIndex = 113
        Me.SwLabel62.Text = "First Name:"
        Me.SwLabel62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel62.ZControlId = 0
        '
        'txtOPIdentifierType
        '
        Me.txtOPIdentifierType.BackColor = System.Drawing.Color.White
        Me.txtOPIdentifierType.Location = New System.Drawing.Point(174, 312)
        Me.txtOPIdentifierType.Name = "txtOPIdentifierType"
        Me.txtOPIdentifierType.ReadOnly = True
        Me.txtOPIdentifierType.Size = New System.Drawing.Size(296, 24)
        Me.txtOPIdentifierType.TabIndex = 112
        Me.txtOPIdentifierType.Z_Val_FieldReference = Nothing
        Me.txtOPIdentifierType.Z_Val_MaskEdit = ""
        Me.txtOPIdentifierType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPIdentifierType.Z_Val_Required = False
        Me.txtOPIdentifierType.Z_Val_ShowErrorIcon = False
        Me.txtOPIdentifierType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPIdentifierType.Z_Val_ValidText = Nothing
        Me.txtOPIdentifierType.ZColumnName = "first_name"
        Me.txtOPIdentifierType.ZControlId = 0
        Me.txtOPIdentifierType.ZDataType = Nothing
        Me.txtOPIdentifierType.ZIsKey = False
        Me.txtOPIdentifierType.ZNotesMiscKey = False
        Me.txtOPIdentifierType.ZScreenPartId = 0
        Me.txtOPIdentifierType.ZTableName = Nothing
        '
        'SwLabel61
        '
        Me.SwLabel61.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel61.Location = New System.Drawing.Point(6, 312)
        Me.SwLabel61.Name = "SwLabel61"
        Me.SwLabel61.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel61.TabIndex = 111
        Me.SwLabel61.Text = "Identifier Type Code:"
        Me.SwLabel61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel61.ZControlId = 0
        '
        'txtOPNameType
        '
        Me.txtOPNameType.BackColor = System.Drawing.Color.White
        Me.txtOPNameType.Location = New System.Drawing.Point(174, 282)
        Me.txtOPNameType.Name = "txtOPNameType"
        Me.txtOPNameType.ReadOnly = True
        Me.txtOPNameType.Size = New System.Drawing.Size(296, 24)
        Me.txtOPNameType.TabIndex = 110
        Me.txtOPNameType.Z_Val_FieldReference = Nothing
        Me.txtOPNameType.Z_Val_MaskEdit = ""
        Me.txtOPNameType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPNameType.Z_Val_Required = False
        Me.txtOPNameType.Z_Val_ShowErrorIcon = False
        Me.txtOPNameType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPNameType.Z_Val_ValidText = Nothing
        Me.txtOPNameType.ZColumnName = "first_name"
        Me.txtOPNameType.ZControlId = 0
        Me.txtOPNameType.ZDataType = Nothing
        Me.txtOPNameType.ZIsKey = False
        Me.txtOPNameType.ZNotesMiscKey = False
        Me.txtOPNameType.ZScreenPartId = 0
        Me.txtOPNameType.ZTableName = Nothing
        '
        'SwLabel48
        '
        Me.SwLabel48.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel48.Location = New System.Drawing.Point(6, 282)
        Me.SwLabel48.Name = "SwLabel48"
        Me.SwLabel48.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel48.TabIndex = 109
        Me.SwLabel48.Text = "Name Type Code:"
        Me.SwLabel48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel48.ZControlId = 0
        '
        'txtOPUniversalType
        '
        Me.txtOPUniversalType.BackColor = System.Drawing.Color.White
        Me.txtOPUniversalType.Location = New System.Drawing.Point(174, 252)
        Me.txtOPUniversalType.Name = "txtOPUniversalType"
        Me.txtOPUniversalType.ReadOnly = True
        Me.txtOPUniversalType.Size = New System.Drawing.Size(296, 24)
        Me.txtOPUniversalType.TabIndex = 108
        Me.txtOPUniversalType.Z_Val_FieldReference = Nothing
        Me.txtOPUniversalType.Z_Val_MaskEdit = ""
        Me.txtOPUniversalType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPUniversalType.Z_Val_Required = False
        Me.txtOPUniversalType.Z_Val_ShowErrorIcon = False
        Me.txtOPUniversalType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPUniversalType.Z_Val_ValidText = Nothing
        Me.txtOPUniversalType.ZColumnName = "first_name"
        Me.txtOPUniversalType.ZControlId = 0
        Me.txtOPUniversalType.ZDataType = Nothing
        Me.txtOPUniversalType.ZIsKey = False
        Me.txtOPUniversalType.ZNotesMiscKey = False
        Me.txtOPUniversalType.ZScreenPartId = 0
        Me.txtOPUniversalType.ZTableName = Nothing
        '
        'SwLabel49
        '
        Me.SwLabel49.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel49.Location = New System.Drawing.Point(6, 252)
        Me.SwLabel49.Name = "SwLabel49"
        Me.SwLabel49.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel49.TabIndex = 107
        Me.SwLabel49.Text = "Universal Id Type:"
        Me.SwLabel49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel49.ZControlId = 0
        '
        'txtOPUniversalId
        '
        Me.txtOPUniversalId.BackColor = System.Drawing.Color.White
        Me.txtOPUniversalId.Location = New System.Drawing.Point(174, 222)
        Me.txtOPUniversalId.Name = "txtOPUniversalId"
        Me.txtOPUniversalId.ReadOnly = True
        Me.txtOPUniversalId.Size = New System.Drawing.Size(296, 24)
        Me.txtOPUniversalId.TabIndex = 106
        Me.txtOPUniversalId.Z_Val_FieldReference = Nothing
        Me.txtOPUniversalId.Z_Val_MaskEdit = ""
        Me.txtOPUniversalId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPUniversalId.Z_Val_Required = False
        Me.txtOPUniversalId.Z_Val_ShowErrorIcon = False
        Me.txtOPUniversalId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPUniversalId.Z_Val_ValidText = Nothing
        Me.txtOPUniversalId.ZColumnName = "first_name"
        Me.txtOPUniversalId.ZControlId = 0
        Me.txtOPUniversalId.ZDataType = Nothing
        Me.txtOPUniversalId.ZIsKey = False
        Me.txtOPUniversalId.ZNotesMiscKey = False
        Me.txtOPUniversalId.ZScreenPartId = 0
        Me.txtOPUniversalId.ZTableName = Nothing
        '
        'SwLabel50
        '
        Me.SwLabel50.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel50.Location = New System.Drawing.Point(6, 222)
        Me.SwLabel50.Name = "SwLabel50"
        Me.SwLabel50.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel50.TabIndex = 105
        Me.SwLabel50.Text = "Universal Id:"
        Me.SwLabel50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel50.ZControlId = 0
        '
        'txtOPNamespace
        '
        Me.txtOPNamespace.BackColor = System.Drawing.Color.White
        Me.txtOPNamespace.Location = New System.Drawing.Point(173, 192)
        Me.txtOPNamespace.Name = "txtOPNamespace"
        Me.txtOPNamespace.ReadOnly = True
        Me.txtOPNamespace.Size = New System.Drawing.Size(296, 24)
        Me.txtOPNamespace.TabIndex = 104
        Me.txtOPNamespace.Z_Val_FieldReference = Nothing
        Me.txtOPNamespace.Z_Val_MaskEdit = ""
        Me.txtOPNamespace.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPNamespace.Z_Val_Required = False
        Me.txtOPNamespace.Z_Val_ShowErrorIcon = False
        Me.txtOPNamespace.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPNamespace.Z_Val_ValidText = Nothing
        Me.txtOPNamespace.ZColumnName = "first_name"
        Me.txtOPNamespace.ZControlId = 0
        Me.txtOPNamespace.ZDataType = Nothing
        Me.txtOPNamespace.ZIsKey = False
        Me.txtOPNamespace.ZNotesMiscKey = False
        Me.txtOPNamespace.ZScreenPartId = 0
        Me.txtOPNamespace.ZTableName = Nothing
        '
        'SwLabel51
        '
        Me.SwLabel51.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel51.Location = New System.Drawing.Point(5, 192)
        Me.SwLabel51.Name = "SwLabel51"
        Me.SwLabel51.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel51.TabIndex = 103
        Me.SwLabel51.Text = "Namespace Id:"
        Me.SwLabel51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel51.ZControlId = 0
        '
        'txtOPSuffix
        '
        Me.txtOPSuffix.BackColor = System.Drawing.Color.White
        Me.txtOPSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPSuffix.Location = New System.Drawing.Point(174, 132)
        Me.txtOPSuffix.Name = "txtOPSuffix"
        Me.txtOPSuffix.ReadOnly = True
        Me.txtOPSuffix.Size = New System.Drawing.Size(296, 24)
        Me.txtOPSuffix.TabIndex = 95
        Me.txtOPSuffix.Z_Val_FieldReference = Nothing
        Me.txtOPSuffix.Z_Val_MaskEdit = ""
        Me.txtOPSuffix.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPSuffix.Z_Val_Required = False
        Me.txtOPSuffix.Z_Val_ShowErrorIcon = False
        Me.txtOPSuffix.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPSuffix.Z_Val_ValidText = Nothing
        Me.txtOPSuffix.ZColumnName = "first_name"
        Me.txtOPSuffix.ZControlId = 0
        Me.txtOPSuffix.ZDataType = Nothing
        Me.txtOPSuffix.ZIsKey = False
        Me.txtOPSuffix.ZNotesMiscKey = False
        Me.txtOPSuffix.ZScreenPartId = 0
        Me.txtOPSuffix.ZTableName = Nothing
        '
        'txtOPPrefix
        '
        Me.txtOPPrefix.BackColor = System.Drawing.Color.White
        Me.txtOPPrefix.Location = New System.Drawing.Point(174, 9)
        Me.txtOPPrefix.Name = "txtOPPrefix"
        Me.txtOPPrefix.ReadOnly = True
        Me.txtOPPrefix.Size = New System.Drawing.Size(296, 24)
        Me.txtOPPrefix.TabIndex = 92
        Me.txtOPPrefix.Z_Val_FieldReference = Nothing
        Me.txtOPPrefix.Z_Val_MaskEdit = ""
        Me.txtOPPrefix.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPPrefix.Z_Val_Required = False
        Me.txtOPPrefix.Z_Val_ShowErrorIcon = False
        Me.txtOPPrefix.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPPrefix.Z_Val_ValidText = Nothing
        Me.txtOPPrefix.ZColumnName = "first_name"
        Me.txtOPPrefix.ZControlId = 0
        Me.txtOPPrefix.ZDataType = Nothing
        Me.txtOPPrefix.ZIsKey = False
        Me.txtOPPrefix.ZNotesMiscKey = False
        Me.txtOPPrefix.ZScreenPartId = 0
        Me.txtOPPrefix.ZTableName = Nothing
        '
        'SwLabel54
        '
        Me.SwLabel54.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel54.Location = New System.Drawing.Point(6, 9)
        Me.SwLabel54.Name = "SwLabel54"
        Me.SwLabel54.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel54.TabIndex = 91
        Me.SwLabel54.Text = "Prefix:"
        Me.SwLabel54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel54.ZControlId = 0
        '
        'SwLabel55
        '
        Me.SwLabel55.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel55.Location = New System.Drawing.Point(6, 68)
        Me.SwLabel55.Name = "SwLabel55"
        Me.SwLabel55.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel55.TabIndex = 90
        Me.SwLabel55.Text = "Middle Name:"
        Me.SwLabel55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel55.ZControlId = 0
        '
        'txtOPMiddle
        '
        Me.txtOPMiddle.BackColor = System.Drawing.Color.White
        Me.txtOPMiddle.Location = New System.Drawing.Point(174, 68)
        Me.txtOPMiddle.Name = "txtOPMiddle"
        Me.txtOPMiddle.ReadOnly = True
        Me.txtOPMiddle.Size = New System.Drawing.Size(296, 24)
        Me.txtOPMiddle.TabIndex = 93
        Me.txtOPMiddle.Z_Val_FieldReference = Nothing
        Me.txtOPMiddle.Z_Val_MaskEdit = ""
        Me.txtOPMiddle.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPMiddle.Z_Val_Required = False
        Me.txtOPMiddle.Z_Val_ShowErrorIcon = False
        Me.txtOPMiddle.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPMiddle.Z_Val_ValidText = Nothing
        Me.txtOPMiddle.ZColumnName = "first_name"
        Me.txtOPMiddle.ZControlId = 0
        Me.txtOPMiddle.ZDataType = Nothing
        Me.txtOPMiddle.ZIsKey = False
        Me.txtOPMiddle.ZNotesMiscKey = False
        Me.txtOPMiddle.ZScreenPartId = 0
        Me.txtOPMiddle.ZTableName = Nothing
        '
        'SwLabel56
        '
        Me.SwLabel56.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel56.Location = New System.Drawing.Point(6, 100)
        Me.SwLabel56.Name = "SwLabel56"
        Me.SwLabel56.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel56.TabIndex = 89
        Me.SwLabel56.Text = "Last Name:"
        Me.SwLabel56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel56.ZControlId = 0
        '
        'txtOPIdentifier
        '
        Me.txtOPIdentifier.BackColor = System.Drawing.Color.White
        Me.txtOPIdentifier.Location = New System.Drawing.Point(174, 162)
        Me.txtOPIdentifier.Name = "txtOPIdentifier"
        Me.txtOPIdentifier.ReadOnly = True
        Me.txtOPIdentifier.Size = New System.Drawing.Size(296, 24)
        Me.txtOPIdentifier.TabIndex = 98
        Me.txtOPIdentifier.Z_Val_FieldReference = Nothing
        Me.txtOPIdentifier.Z_Val_MaskEdit = ""
        Me.txtOPIdentifier.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPIdentifier.Z_Val_Required = False
        Me.txtOPIdentifier.Z_Val_ShowErrorIcon = False
        Me.txtOPIdentifier.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPIdentifier.Z_Val_ValidText = Nothing
        Me.txtOPIdentifier.ZColumnName = "first_name"
        Me.txtOPIdentifier.ZControlId = 0
        Me.txtOPIdentifier.ZDataType = Nothing
        Me.txtOPIdentifier.ZIsKey = False
        Me.txtOPIdentifier.ZNotesMiscKey = False
        Me.txtOPIdentifier.ZScreenPartId = 0
        Me.txtOPIdentifier.ZTableName = Nothing
        '
        'SwLabel57
        '
        Me.SwLabel57.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel57.Location = New System.Drawing.Point(6, 132)
        Me.SwLabel57.Name = "SwLabel57"
        Me.SwLabel57.Size = New System.Drawing.Size(104, 23)
        Me.SwLabel57.TabIndex = 88
        Me.SwLabel57.Text = "Suffix:"
        Me.SwLabel57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel57.ZControlId = 0
        '
        'txtOPLastName
        '
        Me.txtOPLastName.BackColor = System.Drawing.Color.White
        Me.txtOPLastName.Location = New System.Drawing.Point(174, 100)
        Me.txtOPLastName.Name = "txtOPLastName"
        Me.txtOPLastName.ReadOnly = True
        Me.txtOPLastName.Size = New System.Drawing.Size(296, 24)
        Me.txtOPLastName.TabIndex = 94
        Me.txtOPLastName.Z_Val_FieldReference = Nothing
        Me.txtOPLastName.Z_Val_MaskEdit = ""
        Me.txtOPLastName.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtOPLastName.Z_Val_Required = False
        Me.txtOPLastName.Z_Val_ShowErrorIcon = False
        Me.txtOPLastName.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtOPLastName.Z_Val_ValidText = Nothing
        Me.txtOPLastName.ZColumnName = "first_name"
        Me.txtOPLastName.ZControlId = 0
        Me.txtOPLastName.ZDataType = Nothing
        Me.txtOPLastName.ZIsKey = False
        Me.txtOPLastName.ZNotesMiscKey = False
        Me.txtOPLastName.ZScreenPartId = 0
        Me.txtOPLastName.ZTableName = Nothing
        '
        'SwLabel60
        '
        Me.SwLabel60.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel60.Location = New System.Drawing.Point(6, 162)
        Me.SwLabel60.Name = "SwLabel60"
        Me.SwLabel60.Size = New System.Drawing.Size(152, 24)
        Me.SwLabel60.TabIndex = 85
        Me.SwLabel60.Text = "Identifier:"
        Me.SwLabel60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel60.ZControlId = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtComment)
        Me.TabPage5.Controls.Add(Me.SwLabel71)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(924, 485)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Notes"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtComment
        '
        Me.txtComment.BackColor = System.Drawing.Color.White
        Me.txtComment.Location = New System.Drawing.Point(106, 19)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(808, 361)
        Me.txtComment.TabIndex = 86
        Me.txtComment.Z_Val_FieldReference = Nothing
        Me.txtComment.Z_Val_MaskEdit = ""
        Me.txtComment.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtComment.Z_Val_Required = False
        Me.txtComment.Z_Val_ShowErrorIcon = False
        Me.txtComment.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtComment.Z_Val_ValidText = Nothing
        Me.txtComment.ZColumnName = "first_name"
        Me.txtComment.ZControlId = 0
        Me.txtComment.ZDataType = Nothing
        Me.txtComment.ZIsKey = False
        Me.txtComment.ZNotesMiscKey = False
        Me.txtComment.ZScreenPartId = 0
        Me.txtComment.ZTableName = Nothing
        '
        'SwLabel71
        '
        Me.SwLabel71.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel71.Location = New System.Drawing.Point(21, 19)
        Me.SwLabel71.Name = "SwLabel71"
        Me.SwLabel71.Size = New System.Drawing.Size(67, 24)
        Me.SwLabel71.TabIndex = 85
        Me.SwLabel71.Text = "Notes:"
        Me.SwLabel71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel71.ZControlId = 0
        '
        'PatientLabResultsDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(1008, 514)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "PatientLabResultsDetails"
        Me.Text = "Patient Lab Results Details"
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
