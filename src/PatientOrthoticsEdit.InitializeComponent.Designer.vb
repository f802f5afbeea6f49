Imports Melralin.Solutions.swWindowControls
Imports System.ComponentModel

Partial Class PatientOrthoticsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientOrthoticsEdit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmbOffice = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel21 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbOrthoticType = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel19 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbShoeSizeR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbShoeSizeL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbWearTypeR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbWearTypeL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbWearR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbWearL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbHeelR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel9 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel10 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel11 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbHeelL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtOrthoticId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtPatientID = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtDescription = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbProvider = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel13 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.dtpDispensingDt = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.dtpVisitDate = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmbAntShinR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbAntShinL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbAbnPatR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbAbnPatL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbDropFootR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbDropFootL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbOversupR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbOversupL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbOverproR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbOverproL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbMedialArchR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbMedialArchL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbCalcWeightR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbCalcWeightL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbSacroRestrictR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbSacroRestrictL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbOneLegR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbOneLegL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbBowLegR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbBowLegL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTransArchR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbTransArchL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFootRotR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel15 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel14 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbFootRotL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.lblVaccination = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SwCheckBox6 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox7 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox8 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox9 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox10 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox11 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox12 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox13 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox14 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox15 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox1 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox2 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox3 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox4 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox5 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox59 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox60 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox61 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox62 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox63 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwTextBox2 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwTextBox1 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbBunionsR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbBunionsL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTransArchProneR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbTransArchProneL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbSurgHistR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbSurgHistL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbCalcPosNonR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbCalcPosNonL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbMedialArchNonR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbMedialArchNonL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbGreatToeR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbGreatToeL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbDorsiEquinR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel8 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbDorsiEquinL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cmbHalluxR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbHalluxL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbRayR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbRayL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbMidTarsalR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbMidtarsalL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbSubtalarR = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbSubtalarL = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbAdductLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbAdductRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbAbductLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbAbductRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbInverRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbInverLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbDorsiFlexLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbPlantFlexRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbPlantFlexLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbEversLeft = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbEversRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbDorsiFlexRight = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel26 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel27 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.lblER = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel28 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel29 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel30 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel24 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel25 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SwLabel20 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbCategories = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel18 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel17 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwTextBox10 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel123 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.fgSelectedCodes = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgAvailableCodes = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtPrognosisLevel = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwTextBox5 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SwTextBox4 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.SwLabel23 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbPaidInFull = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel22 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbPrognosisType = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwTextBox3 = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel16 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.fgSelectedCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 559)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(80, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(860, 559)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.cmbOffice)
        Me.TabPage5.Controls.Add(Me.SwLabel21)
        Me.TabPage5.Controls.Add(Me.cmbOrthoticType)
        Me.TabPage5.Controls.Add(Me.SwLabel19)
        Me.TabPage5.Controls.Add(Me.cmbShoeSizeR)
        Me.TabPage5.Controls.Add(Me.cmbShoeSizeL)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.cmbWearTypeR)
        Me.TabPage5.Controls.Add(Me.cmbWearTypeL)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.cmbWearR)
        Me.TabPage5.Controls.Add(Me.cmbWearL)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.cmbHeelR)
        Me.TabPage5.Controls.Add(Me.SwLabel9)
        Me.TabPage5.Controls.Add(Me.SwLabel10)
        Me.TabPage5.Controls.Add(Me.SwLabel11)
        Me.TabPage5.Controls.Add(Me.cmbHeelL)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.txtOrthoticId)
        Me.TabPage5.Controls.Add(Me.txtPatientID)
        Me.TabPage5.Controls.Add(Me.txtDescription)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.cmbProvider)
        Me.TabPage5.Controls.Add(Me.SwLabel13)
        Me.TabPage5.Controls.Add(Me.dtpDispensingDt)
        Me.TabPage5.Controls.Add(Me.SwLabel2)
        Me.TabPage5.Controls.Add(Me.dtpVisitDate)
        Me.TabPage5.Controls.Add(Me.SwLabel1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(852, 528)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Main"
        '
        'cmbOffice
        '
        Me.cmbOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffice.Location = New System.Drawing.Point(172, 119)
        Me.cmbOffice.Name = "cmbOffice"
        Me.cmbOffice.Size = New System.Drawing.Size(409, 26)
        Me.cmbOffice.TabIndex = 3
        Me.cmbOffice.ZColumnName = "office_id"
        Me.cmbOffice.ZComboBoxId = 6
        Me.cmbOffice.ZControlId = 0
        Me.cmbOffice.ZDataType = "Number"
        Me.cmbOffice.ZIsKey = False
        Me.cmbOffice.ZTableName = Nothing
        '
        'SwLabel21
        '
        Me.SwLabel21.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel21.Location = New System.Drawing.Point(8, 119)
        Me.SwLabel21.Name = "SwLabel21"
        Me.SwLabel21.Size = New System.Drawing.Size(100, 24)
        Me.SwLabel21.TabIndex = 160
        Me.SwLabel21.Text = "Office:"
        Me.SwLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel21.ZControlId = 0
        '
        'cmbOrthoticType
        '
        Me.cmbOrthoticType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrthoticType.Location = New System.Drawing.Point(172, 24)
        Me.cmbOrthoticType.Name = "cmbOrthoticType"
        Me.cmbOrthoticType.Size = New System.Drawing.Size(409, 26)
        Me.cmbOrthoticType.TabIndex = 0
        Me.cmbOrthoticType.ZColumnName = "orthotic_type_id"
        Me.cmbOrthoticType.ZComboBoxId = 77
        Me.cmbOrthoticType.ZControlId = 0
        Me.cmbOrthoticType.ZDataType = "Number"
        Me.cmbOrthoticType.ZIsKey = False
        Me.cmbOrthoticType.ZTableName = Nothing
        '
        'SwLabel19
        '
        Me.SwLabel19.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel19.Location = New System.Drawing.Point(8, 24)
        Me.SwLabel19.Name = "SwLabel19"
        Me.SwLabel19.Size = New System.Drawing.Size(100, 24)
        Me.SwLabel19.TabIndex = 158
        Me.SwLabel19.Text = "Type:"
        Me.SwLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel19.ZControlId = 0
        '
        'cmbShoeSizeR
        '
        Me.cmbShoeSizeR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShoeSizeR.Location = New System.Drawing.Point(555, 370)
        Me.cmbShoeSizeR.Name = "cmbShoeSizeR"
        Me.cmbShoeSizeR.Size = New System.Drawing.Size(221, 26)
        Me.cmbShoeSizeR.TabIndex = 13
        Me.cmbShoeSizeR.ZColumnName = "shoe_size_r"
        Me.cmbShoeSizeR.ZComboBoxId = -86
        Me.cmbShoeSizeR.ZControlId = 0
        Me.cmbShoeSizeR.ZDataType = "String"
        Me.cmbShoeSizeR.ZIsKey = False
        Me.cmbShoeSizeR.ZTableName = ""
        '
        'cmbShoeSizeL
        '
        Me.cmbShoeSizeL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShoeSizeL.Location = New System.Drawing.Point(277, 370)
        Me.cmbShoeSizeL.Name = "cmbShoeSizeL"
        Me.cmbShoeSizeL.Size = New System.Drawing.Size(221, 26)
        Me.cmbShoeSizeL.TabIndex = 12
        Me.cmbShoeSizeL.ZColumnName = "shoe_size_l"
        Me.cmbShoeSizeL.ZComboBoxId = -86
        Me.cmbShoeSizeL.ZControlId = 0
        Me.cmbShoeSizeL.ZDataType = "String"
        Me.cmbShoeSizeL.ZIsKey = False
        Me.cmbShoeSizeL.ZTableName = ""
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(27, 373)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(217, 23)
        Me.Label21.TabIndex = 135
        Me.Label21.Text = "Shoe Size:"
        '
        'cmbWearTypeR
        '
        Me.cmbWearTypeR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWearTypeR.Location = New System.Drawing.Point(555, 339)
        Me.cmbWearTypeR.Name = "cmbWearTypeR"
        Me.cmbWearTypeR.Size = New System.Drawing.Size(221, 26)
        Me.cmbWearTypeR.TabIndex = 11
        Me.cmbWearTypeR.ZColumnName = "footwear_type_r"
        Me.cmbWearTypeR.ZComboBoxId = -85
        Me.cmbWearTypeR.ZControlId = 0
        Me.cmbWearTypeR.ZDataType = "String"
        Me.cmbWearTypeR.ZIsKey = False
        Me.cmbWearTypeR.ZTableName = ""
        '
        'cmbWearTypeL
        '
        Me.cmbWearTypeL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWearTypeL.Location = New System.Drawing.Point(277, 339)
        Me.cmbWearTypeL.Name = "cmbWearTypeL"
        Me.cmbWearTypeL.Size = New System.Drawing.Size(221, 26)
        Me.cmbWearTypeL.TabIndex = 10
        Me.cmbWearTypeL.ZColumnName = "footwear_type_l"
        Me.cmbWearTypeL.ZComboBoxId = -85
        Me.cmbWearTypeL.ZControlId = 0
        Me.cmbWearTypeL.ZDataType = "String"
        Me.cmbWearTypeL.ZIsKey = False
        Me.cmbWearTypeL.ZTableName = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(27, 342)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(217, 23)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "Type:"
        '
        'cmbWearR
        '
        Me.cmbWearR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWearR.Location = New System.Drawing.Point(555, 308)
        Me.cmbWearR.Name = "cmbWearR"
        Me.cmbWearR.Size = New System.Drawing.Size(221, 26)
        Me.cmbWearR.TabIndex = 9
        Me.cmbWearR.ZColumnName = "forefoot_pattern_r"
        Me.cmbWearR.ZComboBoxId = -84
        Me.cmbWearR.ZControlId = 0
        Me.cmbWearR.ZDataType = "String"
        Me.cmbWearR.ZIsKey = False
        Me.cmbWearR.ZTableName = ""
        '
        'cmbWearL
        '
        Me.cmbWearL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWearL.Location = New System.Drawing.Point(277, 308)
        Me.cmbWearL.Name = "cmbWearL"
        Me.cmbWearL.Size = New System.Drawing.Size(221, 26)
        Me.cmbWearL.TabIndex = 8
        Me.cmbWearL.ZColumnName = "forefoot_pattern_l"
        Me.cmbWearL.ZComboBoxId = -84
        Me.cmbWearL.ZControlId = 0
        Me.cmbWearL.ZDataType = "String"
        Me.cmbWearL.ZIsKey = False
        Me.cmbWearL.ZTableName = ""
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(27, 311)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(217, 23)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = "Forefoot Wear Pattern:"
        '
        'cmbHeelR
        '
        Me.cmbHeelR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHeelR.Location = New System.Drawing.Point(555, 276)
        Me.cmbHeelR.Name = "cmbHeelR"
        Me.cmbHeelR.Size = New System.Drawing.Size(221, 26)
        Me.cmbHeelR.TabIndex = 7
        Me.cmbHeelR.ZColumnName = "heel_pattern_r"
        Me.cmbHeelR.ZComboBoxId = -84
        Me.cmbHeelR.ZControlId = 0
        Me.cmbHeelR.ZDataType = "String"
        Me.cmbHeelR.ZIsKey = False
        Me.cmbHeelR.ZTableName = ""
        '
        'SwLabel9
        '
        Me.SwLabel9.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel9.Location = New System.Drawing.Point(10, 251)
        Me.SwLabel9.Name = "SwLabel9"
        Me.SwLabel9.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel9.TabIndex = 127
        Me.SwLabel9.Text = "Footwear"
        Me.SwLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel9.ZControlId = 0
        '
        'SwLabel10
        '
        Me.SwLabel10.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel10.Location = New System.Drawing.Point(552, 250)
        Me.SwLabel10.Name = "SwLabel10"
        Me.SwLabel10.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel10.TabIndex = 126
        Me.SwLabel10.Text = "RIGHT"
        Me.SwLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel10.ZControlId = 0
        '
        'SwLabel11
        '
        Me.SwLabel11.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel11.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel11.Location = New System.Drawing.Point(274, 250)
        Me.SwLabel11.Name = "SwLabel11"
        Me.SwLabel11.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel11.TabIndex = 125
        Me.SwLabel11.Text = "LEFT"
        Me.SwLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel11.ZControlId = 0
        '
        'cmbHeelL
        '
        Me.cmbHeelL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHeelL.Location = New System.Drawing.Point(277, 276)
        Me.cmbHeelL.Name = "cmbHeelL"
        Me.cmbHeelL.Size = New System.Drawing.Size(221, 26)
        Me.cmbHeelL.TabIndex = 6
        Me.cmbHeelL.ZColumnName = "heel_pattern_l"
        Me.cmbHeelL.ZComboBoxId = -84
        Me.cmbHeelL.ZControlId = 0
        Me.cmbHeelL.ZDataType = "String"
        Me.cmbHeelL.ZIsKey = False
        Me.cmbHeelL.ZTableName = ""
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(27, 279)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(217, 23)
        Me.Label20.TabIndex = 123
        Me.Label20.Text = "Heel Wear Pattern:"
        '
        'txtOrthoticId
        '
        Me.txtOrthoticId.EnableSpellChecking = False
        Me.txtOrthoticId.Location = New System.Drawing.Point(757, 107)
        Me.txtOrthoticId.MaxLength = 100
        Me.txtOrthoticId.Name = "txtOrthoticId"
        Me.txtOrthoticId.Size = New System.Drawing.Size(48, 24)
        Me.txtOrthoticId.TabIndex = 102
        Me.txtOrthoticId.Visible = False
        Me.txtOrthoticId.Z_Val_FieldReference = Nothing
        Me.txtOrthoticId.Z_Val_MaskEdit = ""
        Me.txtOrthoticId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.txtOrthoticId.Z_Val_Required = False
        Me.txtOrthoticId.Z_Val_ShowErrorIcon = False
        Me.txtOrthoticId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.txtOrthoticId.Z_Val_ValidText = Nothing
        Me.txtOrthoticId.ZColumnName = "orthotic_id"
        Me.txtOrthoticId.ZControlId = 0
        Me.txtOrthoticId.ZDataType = "Number"
        Me.txtOrthoticId.ZIsKey = True
        Me.txtOrthoticId.ZNotesMiscKey = False
        Me.txtOrthoticId.ZScreenPartId = 0
        Me.txtOrthoticId.ZTableName = ""
        '
        'txtPatientID
        '
        Me.txtPatientID.EnableSpellChecking = False
        Me.txtPatientID.Location = New System.Drawing.Point(703, 107)
        Me.txtPatientID.MaxLength = 100
        Me.txtPatientID.Name = "txtPatientID"
        Me.txtPatientID.Size = New System.Drawing.Size(48, 24)
        Me.txtPatientID.TabIndex = 101
        Me.txtPatientID.Visible = False
        Me.txtPatientID.Z_Val_FieldReference = Nothing
        Me.txtPatientID.Z_Val_MaskEdit = ""
        Me.txtPatientID.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.txtPatientID.Z_Val_Required = False
        Me.txtPatientID.Z_Val_ShowErrorIcon = False
        Me.txtPatientID.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.txtPatientID.Z_Val_ValidText = Nothing
        Me.txtPatientID.ZColumnName = "patient_id"
        Me.txtPatientID.ZControlId = 0
        Me.txtPatientID.ZDataType = "Number"
        Me.txtPatientID.ZIsKey = True
        Me.txtPatientID.ZNotesMiscKey = False
        Me.txtPatientID.ZScreenPartId = 0
        Me.txtPatientID.ZTableName = ""
        '
        'txtDescription
        '
        Me.txtDescription.EnableSpellChecking = False
        Me.txtDescription.Location = New System.Drawing.Point(172, 56)
        Me.txtDescription.MaxLength = 40
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(409, 24)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Z_Val_FieldReference = Nothing
        Me.txtDescription.Z_Val_MaskEdit = ""
        Me.txtDescription.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.txtDescription.Z_Val_Required = False
        Me.txtDescription.Z_Val_ShowErrorIcon = False
        Me.txtDescription.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.txtDescription.Z_Val_ValidText = Nothing
        Me.txtDescription.ZColumnName = "description"
        Me.txtDescription.ZControlId = 0
        Me.txtDescription.ZDataType = ""
        Me.txtDescription.ZIsKey = False
        Me.txtDescription.ZNotesMiscKey = False
        Me.txtDescription.ZScreenPartId = 0
        Me.txtDescription.ZTableName = "patient_orthotics"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(8, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(155, 23)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Description:"
        '
        'cmbProvider
        '
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(172, 86)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.Size = New System.Drawing.Size(409, 26)
        Me.cmbProvider.TabIndex = 2
        Me.cmbProvider.ZColumnName = "provider_id"
        Me.cmbProvider.ZComboBoxId = 5
        Me.cmbProvider.ZControlId = 0
        Me.cmbProvider.ZDataType = "Number"
        Me.cmbProvider.ZIsKey = False
        Me.cmbProvider.ZTableName = Nothing
        '
        'SwLabel13
        '
        Me.SwLabel13.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel13.Location = New System.Drawing.Point(8, 86)
        Me.SwLabel13.Name = "SwLabel13"
        Me.SwLabel13.Size = New System.Drawing.Size(100, 24)
        Me.SwLabel13.TabIndex = 13
        Me.SwLabel13.Text = "Provider:"
        Me.SwLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel13.ZControlId = 0
        '
        'dtpDispensingDt
        '
        Me.dtpDispensingDt.Checked = False
        Me.dtpDispensingDt.Location = New System.Drawing.Point(172, 191)
        Me.dtpDispensingDt.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpDispensingDt.Name = "dtpDispensingDt"
        Me.dtpDispensingDt.ShowCheckBox = True
        Me.dtpDispensingDt.Size = New System.Drawing.Size(409, 24)
        Me.dtpDispensingDt.TabIndex = 5
        Me.dtpDispensingDt.ZColumnName = "dispensing_dt"
        Me.dtpDispensingDt.ZControlId = 0
        Me.dtpDispensingDt.ZIsKey = False
        Me.dtpDispensingDt.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(8, 191)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(130, 23)
        Me.SwLabel2.TabIndex = 6
        Me.SwLabel2.Text = "Dispensing Date:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'dtpVisitDate
        '
        Me.dtpVisitDate.Checked = False
        Me.dtpVisitDate.Location = New System.Drawing.Point(172, 156)
        Me.dtpVisitDate.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpVisitDate.Name = "dtpVisitDate"
        Me.dtpVisitDate.ShowCheckBox = True
        Me.dtpVisitDate.Size = New System.Drawing.Size(409, 24)
        Me.dtpVisitDate.TabIndex = 4
        Me.dtpVisitDate.ZColumnName = "exam_dt"
        Me.dtpVisitDate.ZControlId = 0
        Me.dtpVisitDate.ZIsKey = False
        Me.dtpVisitDate.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(8, 156)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(108, 23)
        Me.SwLabel1.TabIndex = 4
        Me.SwLabel1.Text = "Exam Date:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cmbAntShinR)
        Me.TabPage1.Controls.Add(Me.cmbAntShinL)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cmbAbnPatR)
        Me.TabPage1.Controls.Add(Me.cmbAbnPatL)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.cmbDropFootR)
        Me.TabPage1.Controls.Add(Me.cmbDropFootL)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.cmbOversupR)
        Me.TabPage1.Controls.Add(Me.cmbOversupL)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.cmbOverproR)
        Me.TabPage1.Controls.Add(Me.SwLabel4)
        Me.TabPage1.Controls.Add(Me.cmbOverproL)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.cmbMedialArchR)
        Me.TabPage1.Controls.Add(Me.cmbMedialArchL)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.cmbCalcWeightR)
        Me.TabPage1.Controls.Add(Me.cmbCalcWeightL)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.cmbSacroRestrictR)
        Me.TabPage1.Controls.Add(Me.cmbSacroRestrictL)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.cmbOneLegR)
        Me.TabPage1.Controls.Add(Me.cmbOneLegL)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.cmbBowLegR)
        Me.TabPage1.Controls.Add(Me.cmbBowLegL)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmbTransArchR)
        Me.TabPage1.Controls.Add(Me.cmbTransArchL)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cmbFootRotR)
        Me.TabPage1.Controls.Add(Me.SwLabel3)
        Me.TabPage1.Controls.Add(Me.SwLabel15)
        Me.TabPage1.Controls.Add(Me.SwLabel14)
        Me.TabPage1.Controls.Add(Me.cmbFootRotL)
        Me.TabPage1.Controls.Add(Me.lblVaccination)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(852, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Findings 1"
        '
        'cmbAntShinR
        '
        Me.cmbAntShinR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAntShinR.Location = New System.Drawing.Point(551, 425)
        Me.cmbAntShinR.Name = "cmbAntShinR"
        Me.cmbAntShinR.Size = New System.Drawing.Size(221, 26)
        Me.cmbAntShinR.TabIndex = 147
        Me.cmbAntShinR.ZColumnName = "ant_shin_pain_r"
        Me.cmbAntShinR.ZComboBoxId = -81
        Me.cmbAntShinR.ZControlId = 0
        Me.cmbAntShinR.ZDataType = "String"
        Me.cmbAntShinR.ZIsKey = False
        Me.cmbAntShinR.ZTableName = ""
        '
        'cmbAntShinL
        '
        Me.cmbAntShinL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAntShinL.Location = New System.Drawing.Point(273, 425)
        Me.cmbAntShinL.Name = "cmbAntShinL"
        Me.cmbAntShinL.Size = New System.Drawing.Size(221, 26)
        Me.cmbAntShinL.TabIndex = 146
        Me.cmbAntShinL.ZColumnName = "ant_shin_pain_l"
        Me.cmbAntShinL.ZComboBoxId = -81
        Me.cmbAntShinL.ZControlId = 0
        Me.cmbAntShinL.ZDataType = "String"
        Me.cmbAntShinL.ZIsKey = False
        Me.cmbAntShinL.ZTableName = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(23, 428)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(244, 23)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Anterior shin pain:"
        '
        'cmbAbnPatR
        '
        Me.cmbAbnPatR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbnPatR.Location = New System.Drawing.Point(551, 393)
        Me.cmbAbnPatR.Name = "cmbAbnPatR"
        Me.cmbAbnPatR.Size = New System.Drawing.Size(221, 26)
        Me.cmbAbnPatR.TabIndex = 144
        Me.cmbAbnPatR.ZColumnName = "abnorm_pat_r"
        Me.cmbAbnPatR.ZComboBoxId = -81
        Me.cmbAbnPatR.ZControlId = 0
        Me.cmbAbnPatR.ZDataType = "String"
        Me.cmbAbnPatR.ZIsKey = False
        Me.cmbAbnPatR.ZTableName = ""
        '
        'cmbAbnPatL
        '
        Me.cmbAbnPatL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbnPatL.Location = New System.Drawing.Point(273, 393)
        Me.cmbAbnPatL.Name = "cmbAbnPatL"
        Me.cmbAbnPatL.Size = New System.Drawing.Size(221, 26)
        Me.cmbAbnPatL.TabIndex = 143
        Me.cmbAbnPatL.ZColumnName = "abnorm_pat_l"
        Me.cmbAbnPatL.ZComboBoxId = -81
        Me.cmbAbnPatL.ZControlId = 0
        Me.cmbAbnPatL.ZDataType = "String"
        Me.cmbAbnPatL.ZIsKey = False
        Me.cmbAbnPatL.ZTableName = ""
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(23, 396)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(217, 23)
        Me.Label26.TabIndex = 142
        Me.Label26.Text = "Abnormal patellar tracking:"
        '
        'cmbDropFootR
        '
        Me.cmbDropFootR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDropFootR.Location = New System.Drawing.Point(551, 361)
        Me.cmbDropFootR.Name = "cmbDropFootR"
        Me.cmbDropFootR.Size = New System.Drawing.Size(221, 26)
        Me.cmbDropFootR.TabIndex = 141
        Me.cmbDropFootR.ZColumnName = "drop_foot_r"
        Me.cmbDropFootR.ZComboBoxId = -81
        Me.cmbDropFootR.ZControlId = 0
        Me.cmbDropFootR.ZDataType = "String"
        Me.cmbDropFootR.ZIsKey = False
        Me.cmbDropFootR.ZTableName = ""
        '
        'cmbDropFootL
        '
        Me.cmbDropFootL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDropFootL.Location = New System.Drawing.Point(273, 361)
        Me.cmbDropFootL.Name = "cmbDropFootL"
        Me.cmbDropFootL.Size = New System.Drawing.Size(221, 26)
        Me.cmbDropFootL.TabIndex = 140
        Me.cmbDropFootL.ZColumnName = "drop_foot_l"
        Me.cmbDropFootL.ZComboBoxId = -81
        Me.cmbDropFootL.ZControlId = 0
        Me.cmbDropFootL.ZDataType = "String"
        Me.cmbDropFootL.ZIsKey = False
        Me.cmbDropFootL.ZTableName = ""
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(23, 364)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(217, 23)
        Me.Label27.TabIndex = 139
        Me.Label27.Text = "Drop Foot:"
        '
        'cmbOversupR
        '
        Me.cmbOversupR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOversupR.Location = New System.Drawing.Point(551, 330)
        Me.cmbOversupR.Name = "cmbOversupR"
        Me.cmbOversupR.Size = New System.Drawing.Size(221, 26)
        Me.cmbOversupR.TabIndex = 138
        Me.cmbOversupR.ZColumnName = "oversupin_r"
        Me.cmbOversupR.ZComboBoxId = -81
        Me.cmbOversupR.ZControlId = 0
        Me.cmbOversupR.ZDataType = "String"
        Me.cmbOversupR.ZIsKey = False
        Me.cmbOversupR.ZTableName = ""
        '
        'cmbOversupL
        '
        Me.cmbOversupL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOversupL.Location = New System.Drawing.Point(273, 330)
        Me.cmbOversupL.Name = "cmbOversupL"
        Me.cmbOversupL.Size = New System.Drawing.Size(221, 26)
        Me.cmbOversupL.TabIndex = 137
        Me.cmbOversupL.ZColumnName = "oversupin_l"
        Me.cmbOversupL.ZComboBoxId = -81
        Me.cmbOversupL.ZControlId = 0
        Me.cmbOversupL.ZDataType = "String"
        Me.cmbOversupL.ZIsKey = False
        Me.cmbOversupL.ZTableName = ""
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(23, 333)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(217, 23)
        Me.Label28.TabIndex = 136
        Me.Label28.Text = "Oversupination:"
        '
        'cmbOverproR
        '
        Me.cmbOverproR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOverproR.Location = New System.Drawing.Point(551, 298)
        Me.cmbOverproR.Name = "cmbOverproR"
        Me.cmbOverproR.Size = New System.Drawing.Size(221, 26)
        Me.cmbOverproR.TabIndex = 135
        Me.cmbOverproR.ZColumnName = "overpronat_r"
        Me.cmbOverproR.ZComboBoxId = -81
        Me.cmbOverproR.ZControlId = 0
        Me.cmbOverproR.ZDataType = "String"
        Me.cmbOverproR.ZIsKey = False
        Me.cmbOverproR.ZTableName = ""
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel4.Location = New System.Drawing.Point(6, 273)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel4.TabIndex = 134
        Me.SwLabel4.Text = "Walking"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'cmbOverproL
        '
        Me.cmbOverproL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOverproL.Location = New System.Drawing.Point(273, 298)
        Me.cmbOverproL.Name = "cmbOverproL"
        Me.cmbOverproL.Size = New System.Drawing.Size(221, 26)
        Me.cmbOverproL.TabIndex = 133
        Me.cmbOverproL.ZColumnName = "overpronat_l"
        Me.cmbOverproL.ZComboBoxId = -81
        Me.cmbOverproL.ZControlId = 0
        Me.cmbOverproL.ZDataType = "String"
        Me.cmbOverproL.ZIsKey = False
        Me.cmbOverproL.ZTableName = ""
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(23, 301)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(217, 23)
        Me.Label29.TabIndex = 132
        Me.Label29.Text = "Overpronation:"
        '
        'cmbMedialArchR
        '
        Me.cmbMedialArchR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedialArchR.Location = New System.Drawing.Point(551, 209)
        Me.cmbMedialArchR.Name = "cmbMedialArchR"
        Me.cmbMedialArchR.Size = New System.Drawing.Size(221, 26)
        Me.cmbMedialArchR.TabIndex = 131
        Me.cmbMedialArchR.ZColumnName = "medial_arch_r"
        Me.cmbMedialArchR.ZComboBoxId = -79
        Me.cmbMedialArchR.ZControlId = 0
        Me.cmbMedialArchR.ZDataType = "String"
        Me.cmbMedialArchR.ZIsKey = False
        Me.cmbMedialArchR.ZTableName = ""
        '
        'cmbMedialArchL
        '
        Me.cmbMedialArchL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedialArchL.Location = New System.Drawing.Point(273, 209)
        Me.cmbMedialArchL.Name = "cmbMedialArchL"
        Me.cmbMedialArchL.Size = New System.Drawing.Size(221, 26)
        Me.cmbMedialArchL.TabIndex = 130
        Me.cmbMedialArchL.ZColumnName = "medial_arch_l"
        Me.cmbMedialArchL.ZComboBoxId = -79
        Me.cmbMedialArchL.ZControlId = 0
        Me.cmbMedialArchL.ZDataType = "String"
        Me.cmbMedialArchL.ZIsKey = False
        Me.cmbMedialArchL.ZTableName = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(23, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(217, 23)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = "Medial Arch Visualized A to P:"
        '
        'cmbCalcWeightR
        '
        Me.cmbCalcWeightR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcWeightR.Location = New System.Drawing.Point(551, 177)
        Me.cmbCalcWeightR.Name = "cmbCalcWeightR"
        Me.cmbCalcWeightR.Size = New System.Drawing.Size(221, 26)
        Me.cmbCalcWeightR.TabIndex = 128
        Me.cmbCalcWeightR.ZColumnName = "calcan_weight_r"
        Me.cmbCalcWeightR.ZComboBoxId = -78
        Me.cmbCalcWeightR.ZControlId = 0
        Me.cmbCalcWeightR.ZDataType = "String"
        Me.cmbCalcWeightR.ZIsKey = False
        Me.cmbCalcWeightR.ZTableName = ""
        '
        'cmbCalcWeightL
        '
        Me.cmbCalcWeightL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcWeightL.Location = New System.Drawing.Point(273, 177)
        Me.cmbCalcWeightL.Name = "cmbCalcWeightL"
        Me.cmbCalcWeightL.Size = New System.Drawing.Size(221, 26)
        Me.cmbCalcWeightL.TabIndex = 127
        Me.cmbCalcWeightL.ZColumnName = "calcan_weight_l"
        Me.cmbCalcWeightL.ZComboBoxId = -78
        Me.cmbCalcWeightL.ZControlId = 0
        Me.cmbCalcWeightL.ZDataType = "String"
        Me.cmbCalcWeightL.ZIsKey = False
        Me.cmbCalcWeightL.ZTableName = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(23, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(255, 23)
        Me.Label15.TabIndex = 126
        Me.Label15.Text = "Calcaneal Position-Weight Bearing:"
        '
        'cmbSacroRestrictR
        '
        Me.cmbSacroRestrictR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSacroRestrictR.Location = New System.Drawing.Point(551, 145)
        Me.cmbSacroRestrictR.Name = "cmbSacroRestrictR"
        Me.cmbSacroRestrictR.Size = New System.Drawing.Size(221, 26)
        Me.cmbSacroRestrictR.TabIndex = 125
        Me.cmbSacroRestrictR.ZColumnName = "sacro_restrict_r"
        Me.cmbSacroRestrictR.ZComboBoxId = -77
        Me.cmbSacroRestrictR.ZControlId = 0
        Me.cmbSacroRestrictR.ZDataType = "String"
        Me.cmbSacroRestrictR.ZIsKey = False
        Me.cmbSacroRestrictR.ZTableName = ""
        '
        'cmbSacroRestrictL
        '
        Me.cmbSacroRestrictL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSacroRestrictL.Location = New System.Drawing.Point(273, 145)
        Me.cmbSacroRestrictL.Name = "cmbSacroRestrictL"
        Me.cmbSacroRestrictL.Size = New System.Drawing.Size(221, 26)
        Me.cmbSacroRestrictL.TabIndex = 124
        Me.cmbSacroRestrictL.ZColumnName = "sacro_restrict_l"
        Me.cmbSacroRestrictL.ZComboBoxId = -77
        Me.cmbSacroRestrictL.ZControlId = 0
        Me.cmbSacroRestrictL.ZDataType = "String"
        Me.cmbSacroRestrictL.ZIsKey = False
        Me.cmbSacroRestrictL.ZTableName = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(23, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 23)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "Sacroiliac Restriction:"
        '
        'cmbOneLegR
        '
        Me.cmbOneLegR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOneLegR.Location = New System.Drawing.Point(551, 113)
        Me.cmbOneLegR.Name = "cmbOneLegR"
        Me.cmbOneLegR.Size = New System.Drawing.Size(221, 26)
        Me.cmbOneLegR.TabIndex = 122
        Me.cmbOneLegR.ZColumnName = "squat_r"
        Me.cmbOneLegR.ZComboBoxId = -76
        Me.cmbOneLegR.ZControlId = 0
        Me.cmbOneLegR.ZDataType = "String"
        Me.cmbOneLegR.ZIsKey = False
        Me.cmbOneLegR.ZTableName = ""
        '
        'cmbOneLegL
        '
        Me.cmbOneLegL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOneLegL.Location = New System.Drawing.Point(273, 113)
        Me.cmbOneLegL.Name = "cmbOneLegL"
        Me.cmbOneLegL.Size = New System.Drawing.Size(221, 26)
        Me.cmbOneLegL.TabIndex = 121
        Me.cmbOneLegL.ZColumnName = "squat_l"
        Me.cmbOneLegL.ZComboBoxId = -76
        Me.cmbOneLegL.ZControlId = 0
        Me.cmbOneLegL.ZDataType = "String"
        Me.cmbOneLegL.ZIsKey = False
        Me.cmbOneLegL.ZTableName = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(23, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(217, 23)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "One Leg Squat Test (30°):"
        '
        'cmbBowLegR
        '
        Me.cmbBowLegR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBowLegR.Location = New System.Drawing.Point(551, 82)
        Me.cmbBowLegR.Name = "cmbBowLegR"
        Me.cmbBowLegR.Size = New System.Drawing.Size(221, 26)
        Me.cmbBowLegR.TabIndex = 119
        Me.cmbBowLegR.ZColumnName = "bow_legs_r"
        Me.cmbBowLegR.ZComboBoxId = -75
        Me.cmbBowLegR.ZControlId = 0
        Me.cmbBowLegR.ZDataType = "String"
        Me.cmbBowLegR.ZIsKey = False
        Me.cmbBowLegR.ZTableName = ""
        '
        'cmbBowLegL
        '
        Me.cmbBowLegL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBowLegL.Location = New System.Drawing.Point(273, 82)
        Me.cmbBowLegL.Name = "cmbBowLegL"
        Me.cmbBowLegL.Size = New System.Drawing.Size(221, 26)
        Me.cmbBowLegL.TabIndex = 118
        Me.cmbBowLegL.ZColumnName = "bow_legs_l"
        Me.cmbBowLegL.ZComboBoxId = -75
        Me.cmbBowLegL.ZControlId = 0
        Me.cmbBowLegL.ZDataType = "String"
        Me.cmbBowLegL.ZIsKey = False
        Me.cmbBowLegL.ZTableName = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(23, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(217, 23)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Bow Legs:"
        '
        'cmbTransArchR
        '
        Me.cmbTransArchR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransArchR.Location = New System.Drawing.Point(551, 241)
        Me.cmbTransArchR.Name = "cmbTransArchR"
        Me.cmbTransArchR.Size = New System.Drawing.Size(221, 26)
        Me.cmbTransArchR.TabIndex = 116
        Me.cmbTransArchR.ZColumnName = "trans_arch_r"
        Me.cmbTransArchR.ZComboBoxId = -80
        Me.cmbTransArchR.ZControlId = 0
        Me.cmbTransArchR.ZDataType = "String"
        Me.cmbTransArchR.ZIsKey = False
        Me.cmbTransArchR.ZTableName = ""
        '
        'cmbTransArchL
        '
        Me.cmbTransArchL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransArchL.Location = New System.Drawing.Point(273, 241)
        Me.cmbTransArchL.Name = "cmbTransArchL"
        Me.cmbTransArchL.Size = New System.Drawing.Size(221, 26)
        Me.cmbTransArchL.TabIndex = 115
        Me.cmbTransArchL.ZColumnName = "trans_arch_l"
        Me.cmbTransArchL.ZComboBoxId = -80
        Me.cmbTransArchL.ZControlId = 0
        Me.cmbTransArchL.ZDataType = "String"
        Me.cmbTransArchL.ZIsKey = False
        Me.cmbTransArchL.ZTableName = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(23, 244)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 23)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Transverse arch:"
        '
        'cmbFootRotR
        '
        Me.cmbFootRotR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFootRotR.Location = New System.Drawing.Point(551, 50)
        Me.cmbFootRotR.Name = "cmbFootRotR"
        Me.cmbFootRotR.Size = New System.Drawing.Size(221, 26)
        Me.cmbFootRotR.TabIndex = 113
        Me.cmbFootRotR.ZColumnName = "foot_rot_r"
        Me.cmbFootRotR.ZComboBoxId = -74
        Me.cmbFootRotR.ZControlId = 0
        Me.cmbFootRotR.ZDataType = "String"
        Me.cmbFootRotR.ZIsKey = False
        Me.cmbFootRotR.ZTableName = ""
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel3.Location = New System.Drawing.Point(6, 25)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel3.TabIndex = 112
        Me.SwLabel3.Text = "Standing"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'SwLabel15
        '
        Me.SwLabel15.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel15.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel15.Location = New System.Drawing.Point(548, 9)
        Me.SwLabel15.Name = "SwLabel15"
        Me.SwLabel15.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel15.TabIndex = 111
        Me.SwLabel15.Text = "RIGHT"
        Me.SwLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel15.ZControlId = 0
        '
        'SwLabel14
        '
        Me.SwLabel14.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel14.Location = New System.Drawing.Point(270, 9)
        Me.SwLabel14.Name = "SwLabel14"
        Me.SwLabel14.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel14.TabIndex = 110
        Me.SwLabel14.Text = "LEFT"
        Me.SwLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel14.ZControlId = 0
        '
        'cmbFootRotL
        '
        Me.cmbFootRotL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFootRotL.Location = New System.Drawing.Point(273, 50)
        Me.cmbFootRotL.Name = "cmbFootRotL"
        Me.cmbFootRotL.Size = New System.Drawing.Size(221, 26)
        Me.cmbFootRotL.TabIndex = 3
        Me.cmbFootRotL.ZColumnName = "foot_rot_l"
        Me.cmbFootRotL.ZComboBoxId = -74
        Me.cmbFootRotL.ZControlId = 0
        Me.cmbFootRotL.ZDataType = "String"
        Me.cmbFootRotL.ZIsKey = False
        Me.cmbFootRotL.ZTableName = ""
        '
        'lblVaccination
        '
        Me.lblVaccination.BackColor = System.Drawing.Color.Transparent
        Me.lblVaccination.Location = New System.Drawing.Point(23, 53)
        Me.lblVaccination.Name = "lblVaccination"
        Me.lblVaccination.Size = New System.Drawing.Size(217, 23)
        Me.lblVaccination.TabIndex = 2
        Me.lblVaccination.Text = "Foot Rotation Visualized:"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.SwCheckBox6)
        Me.TabPage2.Controls.Add(Me.SwCheckBox7)
        Me.TabPage2.Controls.Add(Me.SwCheckBox8)
        Me.TabPage2.Controls.Add(Me.SwCheckBox9)
        Me.TabPage2.Controls.Add(Me.SwCheckBox10)
        Me.TabPage2.Controls.Add(Me.SwCheckBox11)
        Me.TabPage2.Controls.Add(Me.SwCheckBox12)
        Me.TabPage2.Controls.Add(Me.SwCheckBox13)
        Me.TabPage2.Controls.Add(Me.SwCheckBox14)
        Me.TabPage2.Controls.Add(Me.SwCheckBox15)
        Me.TabPage2.Controls.Add(Me.SwCheckBox1)
        Me.TabPage2.Controls.Add(Me.SwCheckBox2)
        Me.TabPage2.Controls.Add(Me.SwCheckBox3)
        Me.TabPage2.Controls.Add(Me.SwCheckBox4)
        Me.TabPage2.Controls.Add(Me.SwCheckBox5)
        Me.TabPage2.Controls.Add(Me.SwCheckBox59)
        Me.TabPage2.Controls.Add(Me.SwCheckBox60)
        Me.TabPage2.Controls.Add(Me.SwCheckBox61)
        Me.TabPage2.Controls.Add(Me.SwCheckBox62)
        Me.TabPage2.Controls.Add(Me.SwCheckBox63)
        Me.TabPage2.Controls.Add(Me.SwTextBox2)
        Me.TabPage2.Controls.Add(Me.SwTextBox1)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cmbBunionsR)
        Me.TabPage2.Controls.Add(Me.cmbBunionsL)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cmbTransArchProneR)
        Me.TabPage2.Controls.Add(Me.cmbTransArchProneL)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.cmbSurgHistR)
        Me.TabPage2.Controls.Add(Me.cmbSurgHistL)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.SwLabel5)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.cmbCalcPosNonR)
        Me.TabPage2.Controls.Add(Me.cmbCalcPosNonL)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.cmbMedialArchNonR)
        Me.TabPage2.Controls.Add(Me.cmbMedialArchNonL)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.cmbGreatToeR)
        Me.TabPage2.Controls.Add(Me.cmbGreatToeL)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.cmbDorsiEquinR)
        Me.TabPage2.Controls.Add(Me.SwLabel6)
        Me.TabPage2.Controls.Add(Me.SwLabel7)
        Me.TabPage2.Controls.Add(Me.SwLabel8)
        Me.TabPage2.Controls.Add(Me.cmbDorsiEquinL)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(852, 528)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Findings 2"
        '
        'SwCheckBox6
        '
        Me.SwCheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox6.Location = New System.Drawing.Point(720, 405)
        Me.SwCheckBox6.Name = "SwCheckBox6"
        Me.SwCheckBox6.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox6.TabIndex = 405
        Me.SwCheckBox6.Text = "5"
        Me.SwCheckBox6.UseVisualStyleBackColor = False
        Me.SwCheckBox6.ZCheckedColor = 0
        Me.SwCheckBox6.ZColumnName = "callus_5_r"
        Me.SwCheckBox6.ZControlId = 0
        Me.SwCheckBox6.ZDatabaseValue = ""
        Me.SwCheckBox6.ZIsKey = False
        Me.SwCheckBox6.ZSaveValue = Nothing
        Me.SwCheckBox6.ZTableName = Nothing
        '
        'SwCheckBox7
        '
        Me.SwCheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox7.Location = New System.Drawing.Point(678, 405)
        Me.SwCheckBox7.Name = "SwCheckBox7"
        Me.SwCheckBox7.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox7.TabIndex = 404
        Me.SwCheckBox7.Text = "4"
        Me.SwCheckBox7.UseVisualStyleBackColor = False
        Me.SwCheckBox7.ZCheckedColor = 0
        Me.SwCheckBox7.ZColumnName = "callus_4_r"
        Me.SwCheckBox7.ZControlId = 0
        Me.SwCheckBox7.ZDatabaseValue = ""
        Me.SwCheckBox7.ZIsKey = False
        Me.SwCheckBox7.ZSaveValue = Nothing
        Me.SwCheckBox7.ZTableName = Nothing
        '
        'SwCheckBox8
        '
        Me.SwCheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox8.Location = New System.Drawing.Point(636, 405)
        Me.SwCheckBox8.Name = "SwCheckBox8"
        Me.SwCheckBox8.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox8.TabIndex = 403
        Me.SwCheckBox8.Text = "3"
        Me.SwCheckBox8.UseVisualStyleBackColor = False
        Me.SwCheckBox8.ZCheckedColor = 0
        Me.SwCheckBox8.ZColumnName = "callus_3_r"
        Me.SwCheckBox8.ZControlId = 0
        Me.SwCheckBox8.ZDatabaseValue = ""
        Me.SwCheckBox8.ZIsKey = False
        Me.SwCheckBox8.ZSaveValue = Nothing
        Me.SwCheckBox8.ZTableName = Nothing
        '
        'SwCheckBox9
        '
        Me.SwCheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox9.Location = New System.Drawing.Point(594, 405)
        Me.SwCheckBox9.Name = "SwCheckBox9"
        Me.SwCheckBox9.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox9.TabIndex = 402
        Me.SwCheckBox9.Text = "2"
        Me.SwCheckBox9.UseVisualStyleBackColor = False
        Me.SwCheckBox9.ZCheckedColor = 0
        Me.SwCheckBox9.ZColumnName = "callus_2_r"
        Me.SwCheckBox9.ZControlId = 0
        Me.SwCheckBox9.ZDatabaseValue = ""
        Me.SwCheckBox9.ZIsKey = False
        Me.SwCheckBox9.ZSaveValue = Nothing
        Me.SwCheckBox9.ZTableName = Nothing
        '
        'SwCheckBox10
        '
        Me.SwCheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox10.Location = New System.Drawing.Point(552, 405)
        Me.SwCheckBox10.Name = "SwCheckBox10"
        Me.SwCheckBox10.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox10.TabIndex = 401
        Me.SwCheckBox10.Text = "1"
        Me.SwCheckBox10.UseVisualStyleBackColor = False
        Me.SwCheckBox10.ZCheckedColor = 0
        Me.SwCheckBox10.ZColumnName = "callus_1_r"
        Me.SwCheckBox10.ZControlId = 0
        Me.SwCheckBox10.ZDatabaseValue = ""
        Me.SwCheckBox10.ZIsKey = False
        Me.SwCheckBox10.ZSaveValue = Nothing
        Me.SwCheckBox10.ZTableName = Nothing
        '
        'SwCheckBox11
        '
        Me.SwCheckBox11.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox11.Location = New System.Drawing.Point(441, 405)
        Me.SwCheckBox11.Name = "SwCheckBox11"
        Me.SwCheckBox11.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox11.TabIndex = 400
        Me.SwCheckBox11.Text = "5"
        Me.SwCheckBox11.UseVisualStyleBackColor = False
        Me.SwCheckBox11.ZCheckedColor = 0
        Me.SwCheckBox11.ZColumnName = "callus_5_l"
        Me.SwCheckBox11.ZControlId = 0
        Me.SwCheckBox11.ZDatabaseValue = ""
        Me.SwCheckBox11.ZIsKey = False
        Me.SwCheckBox11.ZSaveValue = Nothing
        Me.SwCheckBox11.ZTableName = Nothing
        '
        'SwCheckBox12
        '
        Me.SwCheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox12.Location = New System.Drawing.Point(399, 405)
        Me.SwCheckBox12.Name = "SwCheckBox12"
        Me.SwCheckBox12.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox12.TabIndex = 399
        Me.SwCheckBox12.Text = "4"
        Me.SwCheckBox12.UseVisualStyleBackColor = False
        Me.SwCheckBox12.ZCheckedColor = 0
        Me.SwCheckBox12.ZColumnName = "callus_4_l"
        Me.SwCheckBox12.ZControlId = 0
        Me.SwCheckBox12.ZDatabaseValue = ""
        Me.SwCheckBox12.ZIsKey = False
        Me.SwCheckBox12.ZSaveValue = Nothing
        Me.SwCheckBox12.ZTableName = Nothing
        '
        'SwCheckBox13
        '
        Me.SwCheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox13.Location = New System.Drawing.Point(357, 405)
        Me.SwCheckBox13.Name = "SwCheckBox13"
        Me.SwCheckBox13.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox13.TabIndex = 398
        Me.SwCheckBox13.Text = "3"
        Me.SwCheckBox13.UseVisualStyleBackColor = False
        Me.SwCheckBox13.ZCheckedColor = 0
        Me.SwCheckBox13.ZColumnName = "callus_3_l"
        Me.SwCheckBox13.ZControlId = 0
        Me.SwCheckBox13.ZDatabaseValue = ""
        Me.SwCheckBox13.ZIsKey = False
        Me.SwCheckBox13.ZSaveValue = Nothing
        Me.SwCheckBox13.ZTableName = Nothing
        '
        'SwCheckBox14
        '
        Me.SwCheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox14.Location = New System.Drawing.Point(315, 405)
        Me.SwCheckBox14.Name = "SwCheckBox14"
        Me.SwCheckBox14.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox14.TabIndex = 397
        Me.SwCheckBox14.Text = "2"
        Me.SwCheckBox14.UseVisualStyleBackColor = False
        Me.SwCheckBox14.ZCheckedColor = 0
        Me.SwCheckBox14.ZColumnName = "callus_2_l"
        Me.SwCheckBox14.ZControlId = 0
        Me.SwCheckBox14.ZDatabaseValue = ""
        Me.SwCheckBox14.ZIsKey = False
        Me.SwCheckBox14.ZSaveValue = Nothing
        Me.SwCheckBox14.ZTableName = Nothing
        '
        'SwCheckBox15
        '
        Me.SwCheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox15.Location = New System.Drawing.Point(273, 405)
        Me.SwCheckBox15.Name = "SwCheckBox15"
        Me.SwCheckBox15.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox15.TabIndex = 396
        Me.SwCheckBox15.Text = "1"
        Me.SwCheckBox15.UseVisualStyleBackColor = False
        Me.SwCheckBox15.ZCheckedColor = 0
        Me.SwCheckBox15.ZColumnName = "callus_1_l"
        Me.SwCheckBox15.ZControlId = 0
        Me.SwCheckBox15.ZDatabaseValue = ""
        Me.SwCheckBox15.ZIsKey = False
        Me.SwCheckBox15.ZSaveValue = Nothing
        Me.SwCheckBox15.ZTableName = Nothing
        '
        'SwCheckBox1
        '
        Me.SwCheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox1.Location = New System.Drawing.Point(719, 209)
        Me.SwCheckBox1.Name = "SwCheckBox1"
        Me.SwCheckBox1.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox1.TabIndex = 395
        Me.SwCheckBox1.Text = "5"
        Me.SwCheckBox1.UseVisualStyleBackColor = False
        Me.SwCheckBox1.ZCheckedColor = 0
        Me.SwCheckBox1.ZColumnName = "hammer_5_r"
        Me.SwCheckBox1.ZControlId = 0
        Me.SwCheckBox1.ZDatabaseValue = ""
        Me.SwCheckBox1.ZIsKey = False
        Me.SwCheckBox1.ZSaveValue = Nothing
        Me.SwCheckBox1.ZTableName = Nothing
        '
        'SwCheckBox2
        '
        Me.SwCheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox2.Location = New System.Drawing.Point(677, 209)
        Me.SwCheckBox2.Name = "SwCheckBox2"
        Me.SwCheckBox2.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox2.TabIndex = 394
        Me.SwCheckBox2.Text = "4"
        Me.SwCheckBox2.UseVisualStyleBackColor = False
        Me.SwCheckBox2.ZCheckedColor = 0
        Me.SwCheckBox2.ZColumnName = "hammer_4_r"
        Me.SwCheckBox2.ZControlId = 0
        Me.SwCheckBox2.ZDatabaseValue = ""
        Me.SwCheckBox2.ZIsKey = False
        Me.SwCheckBox2.ZSaveValue = Nothing
        Me.SwCheckBox2.ZTableName = Nothing
        '
        'SwCheckBox3
        '
        Me.SwCheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox3.Location = New System.Drawing.Point(635, 209)
        Me.SwCheckBox3.Name = "SwCheckBox3"
        Me.SwCheckBox3.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox3.TabIndex = 393
        Me.SwCheckBox3.Text = "3"
        Me.SwCheckBox3.UseVisualStyleBackColor = False
        Me.SwCheckBox3.ZCheckedColor = 0
        Me.SwCheckBox3.ZColumnName = "hammer_3_r"
        Me.SwCheckBox3.ZControlId = 0
        Me.SwCheckBox3.ZDatabaseValue = ""
        Me.SwCheckBox3.ZIsKey = False
        Me.SwCheckBox3.ZSaveValue = Nothing
        Me.SwCheckBox3.ZTableName = Nothing
        '
        'SwCheckBox4
        '
        Me.SwCheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox4.Location = New System.Drawing.Point(593, 209)
        Me.SwCheckBox4.Name = "SwCheckBox4"
        Me.SwCheckBox4.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox4.TabIndex = 392
        Me.SwCheckBox4.Text = "2"
        Me.SwCheckBox4.UseVisualStyleBackColor = False
        Me.SwCheckBox4.ZCheckedColor = 0
        Me.SwCheckBox4.ZColumnName = "hammer_2_r"
        Me.SwCheckBox4.ZControlId = 0
        Me.SwCheckBox4.ZDatabaseValue = ""
        Me.SwCheckBox4.ZIsKey = False
        Me.SwCheckBox4.ZSaveValue = Nothing
        Me.SwCheckBox4.ZTableName = Nothing
        '
        'SwCheckBox5
        '
        Me.SwCheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox5.Location = New System.Drawing.Point(551, 209)
        Me.SwCheckBox5.Name = "SwCheckBox5"
        Me.SwCheckBox5.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox5.TabIndex = 391
        Me.SwCheckBox5.Text = "1"
        Me.SwCheckBox5.UseVisualStyleBackColor = False
        Me.SwCheckBox5.ZCheckedColor = 0
        Me.SwCheckBox5.ZColumnName = "hammer_1_r"
        Me.SwCheckBox5.ZControlId = 0
        Me.SwCheckBox5.ZDatabaseValue = ""
        Me.SwCheckBox5.ZIsKey = False
        Me.SwCheckBox5.ZSaveValue = Nothing
        Me.SwCheckBox5.ZTableName = Nothing
        '
        'SwCheckBox59
        '
        Me.SwCheckBox59.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox59.Location = New System.Drawing.Point(442, 209)
        Me.SwCheckBox59.Name = "SwCheckBox59"
        Me.SwCheckBox59.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox59.TabIndex = 390
        Me.SwCheckBox59.Text = "5"
        Me.SwCheckBox59.UseVisualStyleBackColor = False
        Me.SwCheckBox59.ZCheckedColor = 0
        Me.SwCheckBox59.ZColumnName = "hammer_5_l"
        Me.SwCheckBox59.ZControlId = 0
        Me.SwCheckBox59.ZDatabaseValue = ""
        Me.SwCheckBox59.ZIsKey = False
        Me.SwCheckBox59.ZSaveValue = Nothing
        Me.SwCheckBox59.ZTableName = Nothing
        '
        'SwCheckBox60
        '
        Me.SwCheckBox60.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox60.Location = New System.Drawing.Point(400, 209)
        Me.SwCheckBox60.Name = "SwCheckBox60"
        Me.SwCheckBox60.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox60.TabIndex = 389
        Me.SwCheckBox60.Text = "4"
        Me.SwCheckBox60.UseVisualStyleBackColor = False
        Me.SwCheckBox60.ZCheckedColor = 0
        Me.SwCheckBox60.ZColumnName = "hammer_4_l"
        Me.SwCheckBox60.ZControlId = 0
        Me.SwCheckBox60.ZDatabaseValue = ""
        Me.SwCheckBox60.ZIsKey = False
        Me.SwCheckBox60.ZSaveValue = Nothing
        Me.SwCheckBox60.ZTableName = Nothing
        '
        'SwCheckBox61
        '
        Me.SwCheckBox61.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox61.Location = New System.Drawing.Point(358, 209)
        Me.SwCheckBox61.Name = "SwCheckBox61"
        Me.SwCheckBox61.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox61.TabIndex = 388
        Me.SwCheckBox61.Text = "3"
        Me.SwCheckBox61.UseVisualStyleBackColor = False
        Me.SwCheckBox61.ZCheckedColor = 0
        Me.SwCheckBox61.ZColumnName = "hammer_3_l"
        Me.SwCheckBox61.ZControlId = 0
        Me.SwCheckBox61.ZDatabaseValue = ""
        Me.SwCheckBox61.ZIsKey = False
        Me.SwCheckBox61.ZSaveValue = Nothing
        Me.SwCheckBox61.ZTableName = Nothing
        '
        'SwCheckBox62
        '
        Me.SwCheckBox62.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox62.Location = New System.Drawing.Point(316, 209)
        Me.SwCheckBox62.Name = "SwCheckBox62"
        Me.SwCheckBox62.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox62.TabIndex = 387
        Me.SwCheckBox62.Text = "2"
        Me.SwCheckBox62.UseVisualStyleBackColor = False
        Me.SwCheckBox62.ZCheckedColor = 0
        Me.SwCheckBox62.ZColumnName = "hammer_2_l"
        Me.SwCheckBox62.ZControlId = 0
        Me.SwCheckBox62.ZDatabaseValue = ""
        Me.SwCheckBox62.ZIsKey = False
        Me.SwCheckBox62.ZSaveValue = Nothing
        Me.SwCheckBox62.ZTableName = Nothing
        '
        'SwCheckBox63
        '
        Me.SwCheckBox63.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox63.Location = New System.Drawing.Point(274, 209)
        Me.SwCheckBox63.Name = "SwCheckBox63"
        Me.SwCheckBox63.Size = New System.Drawing.Size(40, 24)
        Me.SwCheckBox63.TabIndex = 386
        Me.SwCheckBox63.Text = "1"
        Me.SwCheckBox63.UseVisualStyleBackColor = False
        Me.SwCheckBox63.ZCheckedColor = 0
        Me.SwCheckBox63.ZColumnName = "hammer_1_l"
        Me.SwCheckBox63.ZControlId = 0
        Me.SwCheckBox63.ZDatabaseValue = ""
        Me.SwCheckBox63.ZIsKey = False
        Me.SwCheckBox63.ZSaveValue = Nothing
        Me.SwCheckBox63.ZTableName = Nothing
        '
        'SwTextBox2
        '
        Me.SwTextBox2.EnableSpellChecking = False
        Me.SwTextBox2.Location = New System.Drawing.Point(552, 277)
        Me.SwTextBox2.MaxLength = 40
        Me.SwTextBox2.Name = "SwTextBox2"
        Me.SwTextBox2.Size = New System.Drawing.Size(221, 24)
        Me.SwTextBox2.TabIndex = 189
        Me.SwTextBox2.Z_Val_FieldReference = Nothing
        Me.SwTextBox2.Z_Val_MaskEdit = ""
        Me.SwTextBox2.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox2.Z_Val_Required = False
        Me.SwTextBox2.Z_Val_ShowErrorIcon = False
        Me.SwTextBox2.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox2.Z_Val_ValidText = Nothing
        Me.SwTextBox2.ZColumnName = "leg_length_r"
        Me.SwTextBox2.ZControlId = 0
        Me.SwTextBox2.ZDataType = ""
        Me.SwTextBox2.ZIsKey = False
        Me.SwTextBox2.ZNotesMiscKey = False
        Me.SwTextBox2.ZScreenPartId = 0
        Me.SwTextBox2.ZTableName = "patient_orthotics"
        '
        'SwTextBox1
        '
        Me.SwTextBox1.EnableSpellChecking = False
        Me.SwTextBox1.Location = New System.Drawing.Point(274, 277)
        Me.SwTextBox1.MaxLength = 40
        Me.SwTextBox1.Name = "SwTextBox1"
        Me.SwTextBox1.Size = New System.Drawing.Size(221, 24)
        Me.SwTextBox1.TabIndex = 188
        Me.SwTextBox1.Z_Val_FieldReference = Nothing
        Me.SwTextBox1.Z_Val_MaskEdit = ""
        Me.SwTextBox1.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox1.Z_Val_Required = False
        Me.SwTextBox1.Z_Val_ShowErrorIcon = False
        Me.SwTextBox1.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox1.Z_Val_ValidText = Nothing
        Me.SwTextBox1.ZColumnName = "leg_length_l"
        Me.SwTextBox1.ZControlId = 0
        Me.SwTextBox1.ZDataType = ""
        Me.SwTextBox1.ZIsKey = False
        Me.SwTextBox1.ZNotesMiscKey = False
        Me.SwTextBox1.ZScreenPartId = 0
        Me.SwTextBox1.ZTableName = "patient_orthotics"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(24, 375)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 23)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Bunions:"
        '
        'cmbBunionsR
        '
        Me.cmbBunionsR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBunionsR.Location = New System.Drawing.Point(552, 372)
        Me.cmbBunionsR.Name = "cmbBunionsR"
        Me.cmbBunionsR.Size = New System.Drawing.Size(221, 26)
        Me.cmbBunionsR.TabIndex = 184
        Me.cmbBunionsR.ZColumnName = "bunions_arch_r"
        Me.cmbBunionsR.ZComboBoxId = -81
        Me.cmbBunionsR.ZControlId = 0
        Me.cmbBunionsR.ZDataType = "String"
        Me.cmbBunionsR.ZIsKey = False
        Me.cmbBunionsR.ZTableName = ""
        '
        'cmbBunionsL
        '
        Me.cmbBunionsL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBunionsL.Location = New System.Drawing.Point(274, 372)
        Me.cmbBunionsL.Name = "cmbBunionsL"
        Me.cmbBunionsL.Size = New System.Drawing.Size(221, 26)
        Me.cmbBunionsL.TabIndex = 183
        Me.cmbBunionsL.ZColumnName = "bunions_arch_l"
        Me.cmbBunionsL.ZComboBoxId = -81
        Me.cmbBunionsL.ZControlId = 0
        Me.cmbBunionsL.ZDataType = "String"
        Me.cmbBunionsL.ZIsKey = False
        Me.cmbBunionsL.ZTableName = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(24, 343)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(217, 23)
        Me.Label5.TabIndex = 182
        Me.Label5.Text = "Transverse Arch:"
        '
        'cmbTransArchProneR
        '
        Me.cmbTransArchProneR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransArchProneR.Location = New System.Drawing.Point(552, 340)
        Me.cmbTransArchProneR.Name = "cmbTransArchProneR"
        Me.cmbTransArchProneR.Size = New System.Drawing.Size(221, 26)
        Me.cmbTransArchProneR.TabIndex = 181
        Me.cmbTransArchProneR.ZColumnName = "trans_arch_prone_r"
        Me.cmbTransArchProneR.ZComboBoxId = -83
        Me.cmbTransArchProneR.ZControlId = 0
        Me.cmbTransArchProneR.ZDataType = "String"
        Me.cmbTransArchProneR.ZIsKey = False
        Me.cmbTransArchProneR.ZTableName = ""
        '
        'cmbTransArchProneL
        '
        Me.cmbTransArchProneL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransArchProneL.Location = New System.Drawing.Point(274, 340)
        Me.cmbTransArchProneL.Name = "cmbTransArchProneL"
        Me.cmbTransArchProneL.Size = New System.Drawing.Size(221, 26)
        Me.cmbTransArchProneL.TabIndex = 180
        Me.cmbTransArchProneL.ZColumnName = "trans_arch_prone_l"
        Me.cmbTransArchProneL.ZComboBoxId = -83
        Me.cmbTransArchProneL.ZControlId = 0
        Me.cmbTransArchProneL.ZDataType = "String"
        Me.cmbTransArchProneL.ZIsKey = False
        Me.cmbTransArchProneL.ZTableName = ""
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(24, 407)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(258, 23)
        Me.Label6.TabIndex = 179
        Me.Label6.Text = "Callus formation (Metatarsal Head):"
        '
        'cmbSurgHistR
        '
        Me.cmbSurgHistR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSurgHistR.Location = New System.Drawing.Point(552, 309)
        Me.cmbSurgHistR.Name = "cmbSurgHistR"
        Me.cmbSurgHistR.Size = New System.Drawing.Size(221, 26)
        Me.cmbSurgHistR.TabIndex = 178
        Me.cmbSurgHistR.ZColumnName = "surg_hist_r"
        Me.cmbSurgHistR.ZComboBoxId = -82
        Me.cmbSurgHistR.ZControlId = 0
        Me.cmbSurgHistR.ZDataType = "String"
        Me.cmbSurgHistR.ZIsKey = False
        Me.cmbSurgHistR.ZTableName = ""
        '
        'cmbSurgHistL
        '
        Me.cmbSurgHistL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSurgHistL.Location = New System.Drawing.Point(274, 309)
        Me.cmbSurgHistL.Name = "cmbSurgHistL"
        Me.cmbSurgHistL.Size = New System.Drawing.Size(221, 26)
        Me.cmbSurgHistL.TabIndex = 177
        Me.cmbSurgHistL.ZColumnName = "surg_hist_l"
        Me.cmbSurgHistL.ZComboBoxId = -82
        Me.cmbSurgHistL.ZControlId = 0
        Me.cmbSurgHistL.ZDataType = "String"
        Me.cmbSurgHistL.ZIsKey = False
        Me.cmbSurgHistL.ZTableName = ""
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(24, 312)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(217, 23)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "Surgical History:"
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel5.Location = New System.Drawing.Point(7, 252)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel5.TabIndex = 174
        Me.SwLabel5.Text = "Prone"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(24, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(217, 23)
        Me.Label9.TabIndex = 172
        Me.Label9.Text = "Leg length:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(23, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(244, 23)
        Me.Label11.TabIndex = 166
        Me.Label11.Text = "Hammer Toes:"
        '
        'cmbCalcPosNonR
        '
        Me.cmbCalcPosNonR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcPosNonR.Location = New System.Drawing.Point(551, 171)
        Me.cmbCalcPosNonR.Name = "cmbCalcPosNonR"
        Me.cmbCalcPosNonR.Size = New System.Drawing.Size(221, 26)
        Me.cmbCalcPosNonR.TabIndex = 165
        Me.cmbCalcPosNonR.ZColumnName = "calcaneal_non_weight_r"
        Me.cmbCalcPosNonR.ZComboBoxId = -78
        Me.cmbCalcPosNonR.ZControlId = 0
        Me.cmbCalcPosNonR.ZDataType = "String"
        Me.cmbCalcPosNonR.ZIsKey = False
        Me.cmbCalcPosNonR.ZTableName = ""
        '
        'cmbCalcPosNonL
        '
        Me.cmbCalcPosNonL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalcPosNonL.Location = New System.Drawing.Point(273, 171)
        Me.cmbCalcPosNonL.Name = "cmbCalcPosNonL"
        Me.cmbCalcPosNonL.Size = New System.Drawing.Size(221, 26)
        Me.cmbCalcPosNonL.TabIndex = 164
        Me.cmbCalcPosNonL.ZColumnName = "calcaneal_non_weight_l"
        Me.cmbCalcPosNonL.ZComboBoxId = -78
        Me.cmbCalcPosNonL.ZControlId = 0
        Me.cmbCalcPosNonL.ZDataType = "String"
        Me.cmbCalcPosNonL.ZIsKey = False
        Me.cmbCalcPosNonL.ZTableName = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(23, 161)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(159, 36)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Calcaneal Position – non weight bearing:"
        '
        'cmbMedialArchNonR
        '
        Me.cmbMedialArchNonR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedialArchNonR.Location = New System.Drawing.Point(551, 129)
        Me.cmbMedialArchNonR.Name = "cmbMedialArchNonR"
        Me.cmbMedialArchNonR.Size = New System.Drawing.Size(221, 26)
        Me.cmbMedialArchNonR.TabIndex = 162
        Me.cmbMedialArchNonR.ZColumnName = "medial_non_weight_r"
        Me.cmbMedialArchNonR.ZComboBoxId = -81
        Me.cmbMedialArchNonR.ZControlId = 0
        Me.cmbMedialArchNonR.ZDataType = "String"
        Me.cmbMedialArchNonR.ZIsKey = False
        Me.cmbMedialArchNonR.ZTableName = ""
        '
        'cmbMedialArchNonL
        '
        Me.cmbMedialArchNonL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedialArchNonL.Location = New System.Drawing.Point(273, 129)
        Me.cmbMedialArchNonL.Name = "cmbMedialArchNonL"
        Me.cmbMedialArchNonL.Size = New System.Drawing.Size(221, 26)
        Me.cmbMedialArchNonL.TabIndex = 161
        Me.cmbMedialArchNonL.ZColumnName = "medial_non_weight_l"
        Me.cmbMedialArchNonL.ZComboBoxId = -81
        Me.cmbMedialArchNonL.ZControlId = 0
        Me.cmbMedialArchNonL.ZDataType = "String"
        Me.cmbMedialArchNonL.ZIsKey = False
        Me.cmbMedialArchNonL.ZTableName = ""
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(23, 129)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(237, 23)
        Me.Label13.TabIndex = 160
        Me.Label13.Text = "Medial Arch – non weight bearing:"
        '
        'cmbGreatToeR
        '
        Me.cmbGreatToeR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGreatToeR.Location = New System.Drawing.Point(551, 95)
        Me.cmbGreatToeR.Name = "cmbGreatToeR"
        Me.cmbGreatToeR.Size = New System.Drawing.Size(221, 26)
        Me.cmbGreatToeR.TabIndex = 159
        Me.cmbGreatToeR.ZColumnName = "great_toe_r"
        Me.cmbGreatToeR.ZComboBoxId = -81
        Me.cmbGreatToeR.ZControlId = 0
        Me.cmbGreatToeR.ZDataType = "String"
        Me.cmbGreatToeR.ZIsKey = False
        Me.cmbGreatToeR.ZTableName = ""
        '
        'cmbGreatToeL
        '
        Me.cmbGreatToeL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGreatToeL.Location = New System.Drawing.Point(273, 95)
        Me.cmbGreatToeL.Name = "cmbGreatToeL"
        Me.cmbGreatToeL.Size = New System.Drawing.Size(221, 26)
        Me.cmbGreatToeL.TabIndex = 158
        Me.cmbGreatToeL.ZColumnName = "great_toe_l"
        Me.cmbGreatToeL.ZComboBoxId = -81
        Me.cmbGreatToeL.ZControlId = 0
        Me.cmbGreatToeL.ZDataType = "String"
        Me.cmbGreatToeL.ZIsKey = False
        Me.cmbGreatToeL.ZTableName = ""
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(23, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(237, 23)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "Great toe dorsiflexion restriction:"
        '
        'cmbDorsiEquinR
        '
        Me.cmbDorsiEquinR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDorsiEquinR.Location = New System.Drawing.Point(551, 61)
        Me.cmbDorsiEquinR.Name = "cmbDorsiEquinR"
        Me.cmbDorsiEquinR.Size = New System.Drawing.Size(221, 26)
        Me.cmbDorsiEquinR.TabIndex = 153
        Me.cmbDorsiEquinR.ZColumnName = "equinus_r"
        Me.cmbDorsiEquinR.ZComboBoxId = -81
        Me.cmbDorsiEquinR.ZControlId = 0
        Me.cmbDorsiEquinR.ZDataType = "String"
        Me.cmbDorsiEquinR.ZIsKey = False
        Me.cmbDorsiEquinR.ZTableName = ""
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel6.Location = New System.Drawing.Point(6, 25)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel6.TabIndex = 152
        Me.SwLabel6.Text = "Supine"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel7.Location = New System.Drawing.Point(548, 9)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel7.TabIndex = 151
        Me.SwLabel7.Text = "RIGHT"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel7.ZControlId = 0
        '
        'SwLabel8
        '
        Me.SwLabel8.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel8.Location = New System.Drawing.Point(270, 9)
        Me.SwLabel8.Name = "SwLabel8"
        Me.SwLabel8.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel8.TabIndex = 150
        Me.SwLabel8.Text = "LEFT"
        Me.SwLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel8.ZControlId = 0
        '
        'cmbDorsiEquinL
        '
        Me.cmbDorsiEquinL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDorsiEquinL.Location = New System.Drawing.Point(273, 61)
        Me.cmbDorsiEquinL.Name = "cmbDorsiEquinL"
        Me.cmbDorsiEquinL.Size = New System.Drawing.Size(221, 26)
        Me.cmbDorsiEquinL.TabIndex = 149
        Me.cmbDorsiEquinL.ZColumnName = "equinus_l"
        Me.cmbDorsiEquinL.ZComboBoxId = -81
        Me.cmbDorsiEquinL.ZControlId = 0
        Me.cmbDorsiEquinL.ZDataType = "String"
        Me.cmbDorsiEquinL.ZIsKey = False
        Me.cmbDorsiEquinL.ZTableName = ""
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(23, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(197, 45)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "Dorsiflexion-Equinus test (Knees Flexed):"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.cmbHalluxR)
        Me.TabPage6.Controls.Add(Me.cmbHalluxL)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.cmbRayR)
        Me.TabPage6.Controls.Add(Me.cmbRayL)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.cmbMidTarsalR)
        Me.TabPage6.Controls.Add(Me.cmbMidtarsalL)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.cmbSubtalarR)
        Me.TabPage6.Controls.Add(Me.cmbSubtalarL)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.cmbAdductLeft)
        Me.TabPage6.Controls.Add(Me.cmbAdductRight)
        Me.TabPage6.Controls.Add(Me.cmbAbductLeft)
        Me.TabPage6.Controls.Add(Me.cmbAbductRight)
        Me.TabPage6.Controls.Add(Me.cmbInverRight)
        Me.TabPage6.Controls.Add(Me.cmbInverLeft)
        Me.TabPage6.Controls.Add(Me.cmbDorsiFlexLeft)
        Me.TabPage6.Controls.Add(Me.cmbPlantFlexRight)
        Me.TabPage6.Controls.Add(Me.cmbPlantFlexLeft)
        Me.TabPage6.Controls.Add(Me.cmbEversLeft)
        Me.TabPage6.Controls.Add(Me.cmbEversRight)
        Me.TabPage6.Controls.Add(Me.cmbDorsiFlexRight)
        Me.TabPage6.Controls.Add(Me.SwLabel26)
        Me.TabPage6.Controls.Add(Me.SwLabel27)
        Me.TabPage6.Controls.Add(Me.lblER)
        Me.TabPage6.Controls.Add(Me.SwLabel28)
        Me.TabPage6.Controls.Add(Me.SwLabel29)
        Me.TabPage6.Controls.Add(Me.SwLabel30)
        Me.TabPage6.Controls.Add(Me.SwLabel24)
        Me.TabPage6.Controls.Add(Me.SwLabel25)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(852, 528)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "ROM"
        '
        'cmbHalluxR
        '
        Me.cmbHalluxR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHalluxR.Location = New System.Drawing.Point(548, 335)
        Me.cmbHalluxR.Name = "cmbHalluxR"
        Me.cmbHalluxR.Size = New System.Drawing.Size(221, 26)
        Me.cmbHalluxR.TabIndex = 31
        Me.cmbHalluxR.ZColumnName = "hallux_r"
        Me.cmbHalluxR.ZComboBoxId = -89
        Me.cmbHalluxR.ZControlId = 0
        Me.cmbHalluxR.ZDataType = "String"
        Me.cmbHalluxR.ZIsKey = False
        Me.cmbHalluxR.ZTableName = ""
        '
        'cmbHalluxL
        '
        Me.cmbHalluxL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHalluxL.Location = New System.Drawing.Point(264, 335)
        Me.cmbHalluxL.Name = "cmbHalluxL"
        Me.cmbHalluxL.Size = New System.Drawing.Size(221, 26)
        Me.cmbHalluxL.TabIndex = 30
        Me.cmbHalluxL.ZColumnName = "hallux_l"
        Me.cmbHalluxL.ZComboBoxId = -89
        Me.cmbHalluxL.ZControlId = 0
        Me.cmbHalluxL.ZDataType = "String"
        Me.cmbHalluxL.ZIsKey = False
        Me.cmbHalluxL.ZTableName = ""
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(14, 338)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(217, 23)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Hallux:"
        '
        'cmbRayR
        '
        Me.cmbRayR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRayR.Location = New System.Drawing.Point(548, 303)
        Me.cmbRayR.Name = "cmbRayR"
        Me.cmbRayR.Size = New System.Drawing.Size(221, 26)
        Me.cmbRayR.TabIndex = 28
        Me.cmbRayR.ZColumnName = "first_ray_r"
        Me.cmbRayR.ZComboBoxId = -88
        Me.cmbRayR.ZControlId = 0
        Me.cmbRayR.ZDataType = "String"
        Me.cmbRayR.ZIsKey = False
        Me.cmbRayR.ZTableName = ""
        '
        'cmbRayL
        '
        Me.cmbRayL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRayL.Location = New System.Drawing.Point(264, 303)
        Me.cmbRayL.Name = "cmbRayL"
        Me.cmbRayL.Size = New System.Drawing.Size(221, 26)
        Me.cmbRayL.TabIndex = 27
        Me.cmbRayL.ZColumnName = "first_ray_l"
        Me.cmbRayL.ZComboBoxId = -88
        Me.cmbRayL.ZControlId = 0
        Me.cmbRayL.ZDataType = "String"
        Me.cmbRayL.ZIsKey = False
        Me.cmbRayL.ZTableName = ""
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(14, 306)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(217, 23)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "1st Ray Position:"
        '
        'cmbMidTarsalR
        '
        Me.cmbMidTarsalR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMidTarsalR.Location = New System.Drawing.Point(548, 272)
        Me.cmbMidTarsalR.Name = "cmbMidTarsalR"
        Me.cmbMidTarsalR.Size = New System.Drawing.Size(221, 26)
        Me.cmbMidTarsalR.TabIndex = 25
        Me.cmbMidTarsalR.ZColumnName = "midtarsal_r"
        Me.cmbMidTarsalR.ZComboBoxId = -87
        Me.cmbMidTarsalR.ZControlId = 0
        Me.cmbMidTarsalR.ZDataType = "String"
        Me.cmbMidTarsalR.ZIsKey = False
        Me.cmbMidTarsalR.ZTableName = ""
        '
        'cmbMidtarsalL
        '
        Me.cmbMidtarsalL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMidtarsalL.Location = New System.Drawing.Point(264, 272)
        Me.cmbMidtarsalL.Name = "cmbMidtarsalL"
        Me.cmbMidtarsalL.Size = New System.Drawing.Size(221, 26)
        Me.cmbMidtarsalL.TabIndex = 24
        Me.cmbMidtarsalL.ZColumnName = "midtarsal_l"
        Me.cmbMidtarsalL.ZComboBoxId = -87
        Me.cmbMidtarsalL.ZControlId = 0
        Me.cmbMidtarsalL.ZDataType = "String"
        Me.cmbMidtarsalL.ZIsKey = False
        Me.cmbMidtarsalL.ZTableName = ""
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(14, 275)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(217, 23)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Midtarsal Joint:"
        '
        'cmbSubtalarR
        '
        Me.cmbSubtalarR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubtalarR.Location = New System.Drawing.Point(548, 240)
        Me.cmbSubtalarR.Name = "cmbSubtalarR"
        Me.cmbSubtalarR.Size = New System.Drawing.Size(221, 26)
        Me.cmbSubtalarR.TabIndex = 22
        Me.cmbSubtalarR.ZColumnName = "subtalar_r"
        Me.cmbSubtalarR.ZComboBoxId = -87
        Me.cmbSubtalarR.ZControlId = 0
        Me.cmbSubtalarR.ZDataType = "String"
        Me.cmbSubtalarR.ZIsKey = False
        Me.cmbSubtalarR.ZTableName = ""
        '
        'cmbSubtalarL
        '
        Me.cmbSubtalarL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubtalarL.Location = New System.Drawing.Point(264, 240)
        Me.cmbSubtalarL.Name = "cmbSubtalarL"
        Me.cmbSubtalarL.Size = New System.Drawing.Size(221, 26)
        Me.cmbSubtalarL.TabIndex = 21
        Me.cmbSubtalarL.ZColumnName = "subtalar_l"
        Me.cmbSubtalarL.ZComboBoxId = -87
        Me.cmbSubtalarL.ZControlId = 0
        Me.cmbSubtalarL.ZDataType = "String"
        Me.cmbSubtalarL.ZIsKey = False
        Me.cmbSubtalarL.ZTableName = ""
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(14, 243)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(217, 23)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Subtalar Joint:"
        '
        'cmbAdductLeft
        '
        Me.cmbAdductLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdductLeft.Location = New System.Drawing.Point(264, 204)
        Me.cmbAdductLeft.Name = "cmbAdductLeft"
        Me.cmbAdductLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbAdductLeft.TabIndex = 19
        Me.cmbAdductLeft.ZColumnName = "rom_ankle_adduct_l_vis"
        Me.cmbAdductLeft.ZComboBoxId = -31
        Me.cmbAdductLeft.ZControlId = 0
        Me.cmbAdductLeft.ZDataType = Nothing
        Me.cmbAdductLeft.ZIsKey = False
        Me.cmbAdductLeft.ZTableName = Nothing
        '
        'cmbAdductRight
        '
        Me.cmbAdductRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdductRight.Location = New System.Drawing.Point(548, 204)
        Me.cmbAdductRight.Name = "cmbAdductRight"
        Me.cmbAdductRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbAdductRight.TabIndex = 18
        Me.cmbAdductRight.ZColumnName = "rom_ankle_adduct_r_vis"
        Me.cmbAdductRight.ZComboBoxId = -31
        Me.cmbAdductRight.ZControlId = 0
        Me.cmbAdductRight.ZDataType = Nothing
        Me.cmbAdductRight.ZIsKey = False
        Me.cmbAdductRight.ZTableName = Nothing
        '
        'cmbAbductLeft
        '
        Me.cmbAbductLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbductLeft.Location = New System.Drawing.Point(264, 172)
        Me.cmbAbductLeft.Name = "cmbAbductLeft"
        Me.cmbAbductLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbAbductLeft.TabIndex = 16
        Me.cmbAbductLeft.ZColumnName = "rom_ankle_abduct_l_vis"
        Me.cmbAbductLeft.ZComboBoxId = -31
        Me.cmbAbductLeft.ZControlId = 0
        Me.cmbAbductLeft.ZDataType = Nothing
        Me.cmbAbductLeft.ZIsKey = False
        Me.cmbAbductLeft.ZTableName = Nothing
        '
        'cmbAbductRight
        '
        Me.cmbAbductRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAbductRight.Location = New System.Drawing.Point(548, 172)
        Me.cmbAbductRight.Name = "cmbAbductRight"
        Me.cmbAbductRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbAbductRight.TabIndex = 15
        Me.cmbAbductRight.ZColumnName = "rom_ankle_abduct_r_vis"
        Me.cmbAbductRight.ZComboBoxId = -31
        Me.cmbAbductRight.ZControlId = 0
        Me.cmbAbductRight.ZDataType = Nothing
        Me.cmbAbductRight.ZIsKey = False
        Me.cmbAbductRight.ZTableName = Nothing
        '
        'cmbInverRight
        '
        Me.cmbInverRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInverRight.Location = New System.Drawing.Point(548, 108)
        Me.cmbInverRight.Name = "cmbInverRight"
        Me.cmbInverRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbInverRight.TabIndex = 9
        Me.cmbInverRight.ZColumnName = "rom_ankle_invers_r_vis"
        Me.cmbInverRight.ZComboBoxId = -31
        Me.cmbInverRight.ZControlId = 0
        Me.cmbInverRight.ZDataType = Nothing
        Me.cmbInverRight.ZIsKey = False
        Me.cmbInverRight.ZTableName = Nothing
        '
        'cmbInverLeft
        '
        Me.cmbInverLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInverLeft.Location = New System.Drawing.Point(264, 108)
        Me.cmbInverLeft.Name = "cmbInverLeft"
        Me.cmbInverLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbInverLeft.TabIndex = 10
        Me.cmbInverLeft.ZColumnName = "rom_ankle_invers_l_vis"
        Me.cmbInverLeft.ZComboBoxId = -31
        Me.cmbInverLeft.ZControlId = 0
        Me.cmbInverLeft.ZDataType = Nothing
        Me.cmbInverLeft.ZIsKey = False
        Me.cmbInverLeft.ZTableName = Nothing
        '
        'cmbDorsiFlexLeft
        '
        Me.cmbDorsiFlexLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDorsiFlexLeft.Location = New System.Drawing.Point(264, 44)
        Me.cmbDorsiFlexLeft.Name = "cmbDorsiFlexLeft"
        Me.cmbDorsiFlexLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbDorsiFlexLeft.TabIndex = 4
        Me.cmbDorsiFlexLeft.ZColumnName = "rom_ankle_flex_l_vis"
        Me.cmbDorsiFlexLeft.ZComboBoxId = -31
        Me.cmbDorsiFlexLeft.ZControlId = 0
        Me.cmbDorsiFlexLeft.ZDataType = Nothing
        Me.cmbDorsiFlexLeft.ZIsKey = False
        Me.cmbDorsiFlexLeft.ZTableName = Nothing
        '
        'cmbPlantFlexRight
        '
        Me.cmbPlantFlexRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlantFlexRight.Location = New System.Drawing.Point(548, 76)
        Me.cmbPlantFlexRight.Name = "cmbPlantFlexRight"
        Me.cmbPlantFlexRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbPlantFlexRight.TabIndex = 6
        Me.cmbPlantFlexRight.ZColumnName = "rom_ankle_plantar_r_vis"
        Me.cmbPlantFlexRight.ZComboBoxId = -31
        Me.cmbPlantFlexRight.ZControlId = 0
        Me.cmbPlantFlexRight.ZDataType = Nothing
        Me.cmbPlantFlexRight.ZIsKey = False
        Me.cmbPlantFlexRight.ZTableName = Nothing
        '
        'cmbPlantFlexLeft
        '
        Me.cmbPlantFlexLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlantFlexLeft.Location = New System.Drawing.Point(264, 76)
        Me.cmbPlantFlexLeft.Name = "cmbPlantFlexLeft"
        Me.cmbPlantFlexLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbPlantFlexLeft.TabIndex = 7
        Me.cmbPlantFlexLeft.ZColumnName = "rom_ankle_flexi_l_vis"
        Me.cmbPlantFlexLeft.ZComboBoxId = -31
        Me.cmbPlantFlexLeft.ZControlId = 0
        Me.cmbPlantFlexLeft.ZDataType = Nothing
        Me.cmbPlantFlexLeft.ZIsKey = False
        Me.cmbPlantFlexLeft.ZTableName = Nothing
        '
        'cmbEversLeft
        '
        Me.cmbEversLeft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEversLeft.Location = New System.Drawing.Point(264, 140)
        Me.cmbEversLeft.Name = "cmbEversLeft"
        Me.cmbEversLeft.Size = New System.Drawing.Size(136, 26)
        Me.cmbEversLeft.TabIndex = 13
        Me.cmbEversLeft.ZColumnName = "rom_ankle_evers_l_vis"
        Me.cmbEversLeft.ZComboBoxId = -31
        Me.cmbEversLeft.ZControlId = 0
        Me.cmbEversLeft.ZDataType = Nothing
        Me.cmbEversLeft.ZIsKey = False
        Me.cmbEversLeft.ZTableName = Nothing
        '
        'cmbEversRight
        '
        Me.cmbEversRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEversRight.Location = New System.Drawing.Point(548, 140)
        Me.cmbEversRight.Name = "cmbEversRight"
        Me.cmbEversRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbEversRight.TabIndex = 12
        Me.cmbEversRight.ZColumnName = "rom_ankle_evers_r_vis"
        Me.cmbEversRight.ZComboBoxId = -31
        Me.cmbEversRight.ZControlId = 0
        Me.cmbEversRight.ZDataType = Nothing
        Me.cmbEversRight.ZIsKey = False
        Me.cmbEversRight.ZTableName = Nothing
        '
        'cmbDorsiFlexRight
        '
        Me.cmbDorsiFlexRight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDorsiFlexRight.Location = New System.Drawing.Point(548, 44)
        Me.cmbDorsiFlexRight.Name = "cmbDorsiFlexRight"
        Me.cmbDorsiFlexRight.Size = New System.Drawing.Size(136, 26)
        Me.cmbDorsiFlexRight.TabIndex = 3
        Me.cmbDorsiFlexRight.ZColumnName = "rom_ankle_dorsi_r_vis"
        Me.cmbDorsiFlexRight.ZComboBoxId = -31
        Me.cmbDorsiFlexRight.ZControlId = 0
        Me.cmbDorsiFlexRight.ZDataType = Nothing
        Me.cmbDorsiFlexRight.ZIsKey = False
        Me.cmbDorsiFlexRight.ZTableName = Nothing
        '
        'SwLabel26
        '
        Me.SwLabel26.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel26.Location = New System.Drawing.Point(18, 205)
        Me.SwLabel26.Name = "SwLabel26"
        Me.SwLabel26.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel26.TabIndex = 17
        Me.SwLabel26.Text = "Adduction:"
        Me.SwLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel26.ZControlId = 0
        '
        'SwLabel27
        '
        Me.SwLabel27.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel27.Location = New System.Drawing.Point(18, 173)
        Me.SwLabel27.Name = "SwLabel27"
        Me.SwLabel27.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel27.TabIndex = 14
        Me.SwLabel27.Text = "Abduction:"
        Me.SwLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel27.ZControlId = 0
        '
        'lblER
        '
        Me.lblER.BackColor = System.Drawing.Color.Transparent
        Me.lblER.Location = New System.Drawing.Point(18, 141)
        Me.lblER.Name = "lblER"
        Me.lblER.Size = New System.Drawing.Size(128, 23)
        Me.lblER.TabIndex = 11
        Me.lblER.Text = "Eversion:"
        Me.lblER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblER.ZControlId = 0
        '
        'SwLabel28
        '
        Me.SwLabel28.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel28.Location = New System.Drawing.Point(18, 109)
        Me.SwLabel28.Name = "SwLabel28"
        Me.SwLabel28.Size = New System.Drawing.Size(128, 23)
        Me.SwLabel28.TabIndex = 8
        Me.SwLabel28.Text = "Inversion:"
        Me.SwLabel28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel28.ZControlId = 0
        '
        'SwLabel29
        '
        Me.SwLabel29.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel29.Location = New System.Drawing.Point(18, 77)
        Me.SwLabel29.Name = "SwLabel29"
        Me.SwLabel29.Size = New System.Drawing.Size(160, 23)
        Me.SwLabel29.TabIndex = 5
        Me.SwLabel29.Text = "Plantar Flexion:"
        Me.SwLabel29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel29.ZControlId = 0
        '
        'SwLabel30
        '
        Me.SwLabel30.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel30.Location = New System.Drawing.Point(18, 45)
        Me.SwLabel30.Name = "SwLabel30"
        Me.SwLabel30.Size = New System.Drawing.Size(144, 23)
        Me.SwLabel30.TabIndex = 2
        Me.SwLabel30.Text = "Dorsi Flexion:"
        Me.SwLabel30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel30.ZControlId = 0
        '
        'SwLabel24
        '
        Me.SwLabel24.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel24.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel24.Location = New System.Drawing.Point(548, 9)
        Me.SwLabel24.Name = "SwLabel24"
        Me.SwLabel24.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel24.TabIndex = 1
        Me.SwLabel24.Text = "RIGHT"
        Me.SwLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel24.ZControlId = 0
        '
        'SwLabel25
        '
        Me.SwLabel25.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel25.ForeColor = System.Drawing.Color.RoyalBlue
        Me.SwLabel25.Location = New System.Drawing.Point(270, 9)
        Me.SwLabel25.Name = "SwLabel25"
        Me.SwLabel25.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel25.TabIndex = 0
        Me.SwLabel25.Text = "LEFT"
        Me.SwLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel25.ZControlId = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.SwLabel20)
        Me.TabPage3.Controls.Add(Me.cmbCategories)
        Me.TabPage3.Controls.Add(Me.SwLabel18)
        Me.TabPage3.Controls.Add(Me.SwLabel17)
        Me.TabPage3.Controls.Add(Me.SwTextBox10)
        Me.TabPage3.Controls.Add(Me.SwLabel123)
        Me.TabPage3.Controls.Add(Me.fgSelectedCodes)
        Me.TabPage3.Controls.Add(Me.fgAvailableCodes)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(852, 528)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Diagnosis"
        '
        'SwLabel20
        '
        Me.SwLabel20.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel20.Location = New System.Drawing.Point(249, 7)
        Me.SwLabel20.Name = "SwLabel20"
        Me.SwLabel20.Size = New System.Drawing.Size(77, 24)
        Me.SwLabel20.TabIndex = 374
        Me.SwLabel20.Text = "Category:"
        Me.SwLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel20.ZControlId = 0
        '
        'cmbCategories
        '
        Me.cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategories.Location = New System.Drawing.Point(337, 7)
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.Size = New System.Drawing.Size(470, 26)
        Me.cmbCategories.TabIndex = 375
        Me.cmbCategories.ZColumnName = Nothing
        Me.cmbCategories.ZComboBoxId = 0
        Me.cmbCategories.ZControlId = 0
        Me.cmbCategories.ZDataType = Nothing
        Me.cmbCategories.ZIsKey = False
        Me.cmbCategories.ZTableName = Nothing
        '
        'SwLabel18
        '
        Me.SwLabel18.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel18.Location = New System.Drawing.Point(6, 308)
        Me.SwLabel18.Name = "SwLabel18"
        Me.SwLabel18.Size = New System.Drawing.Size(128, 21)
        Me.SwLabel18.TabIndex = 373
        Me.SwLabel18.Text = "Selected Codes:"
        Me.SwLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel18.ZControlId = 0
        '
        'SwLabel17
        '
        Me.SwLabel17.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel17.Location = New System.Drawing.Point(6, 11)
        Me.SwLabel17.Name = "SwLabel17"
        Me.SwLabel17.Size = New System.Drawing.Size(128, 16)
        Me.SwLabel17.TabIndex = 372
        Me.SwLabel17.Text = "Available Codes:"
        Me.SwLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel17.ZControlId = 0
        '
        'SwTextBox10
        '
        Me.SwTextBox10.BackColor = System.Drawing.Color.PapayaWhip
        Me.SwTextBox10.EnableSpellChecking = False
        Me.SwTextBox10.Location = New System.Drawing.Point(86, 449)
        Me.SwTextBox10.MaxLength = 3000
        Me.SwTextBox10.Multiline = True
        Me.SwTextBox10.Name = "SwTextBox10"
        Me.SwTextBox10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SwTextBox10.Size = New System.Drawing.Size(721, 48)
        Me.SwTextBox10.TabIndex = 371
        Me.SwTextBox10.Z_Val_FieldReference = Nothing
        Me.SwTextBox10.Z_Val_MaskEdit = ""
        Me.SwTextBox10.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox10.Z_Val_Required = False
        Me.SwTextBox10.Z_Val_ShowErrorIcon = False
        Me.SwTextBox10.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox10.Z_Val_ValidText = Nothing
        Me.SwTextBox10.ZColumnName = "diagnosis_note"
        Me.SwTextBox10.ZControlId = 0
        Me.SwTextBox10.ZDataType = Nothing
        Me.SwTextBox10.ZIsKey = False
        Me.SwTextBox10.ZNotesMiscKey = False
        Me.SwTextBox10.ZScreenPartId = 26
        Me.SwTextBox10.ZTableName = Nothing
        '
        'SwLabel123
        '
        Me.SwLabel123.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel123.Location = New System.Drawing.Point(6, 449)
        Me.SwLabel123.Name = "SwLabel123"
        Me.SwLabel123.Size = New System.Drawing.Size(56, 23)
        Me.SwLabel123.TabIndex = 370
        Me.SwLabel123.Text = "Notes:"
        Me.SwLabel123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel123.ZControlId = 0
        '
        'fgSelectedCodes
        '
        Me.fgSelectedCodes.ColumnInfo = resources.GetString("fgSelectedCodes.ColumnInfo")
        Me.fgSelectedCodes.ExtendLastCol = True
        Me.fgSelectedCodes.Location = New System.Drawing.Point(6, 332)
        Me.fgSelectedCodes.Name = "fgSelectedCodes"
        Me.fgSelectedCodes.Rows.Count = 1
        Me.fgSelectedCodes.Rows.DefaultSize = 23
        Me.fgSelectedCodes.Size = New System.Drawing.Size(801, 94)
        Me.fgSelectedCodes.StyleInfo = resources.GetString("fgSelectedCodes.StyleInfo")
        Me.fgSelectedCodes.TabIndex = 1
        '
        'fgAvailableCodes
        '
        Me.fgAvailableCodes.ColumnInfo = resources.GetString("fgAvailableCodes.ColumnInfo")
        Me.fgAvailableCodes.ExtendLastCol = True
        Me.fgAvailableCodes.Location = New System.Drawing.Point(6, 37)
        Me.fgAvailableCodes.Name = "fgAvailableCodes"
        Me.fgAvailableCodes.Rows.DefaultSize = 23
        Me.fgAvailableCodes.Size = New System.Drawing.Size(801, 264)
        Me.fgAvailableCodes.StyleInfo = resources.GetString("fgAvailableCodes.StyleInfo")
        Me.fgAvailableCodes.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.txtPrognosisLevel)
        Me.TabPage4.Controls.Add(Me.SwTextBox5)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.SwTextBox4)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.SwLabel23)
        Me.TabPage4.Controls.Add(Me.cmbPaidInFull)
        Me.TabPage4.Controls.Add(Me.SwLabel22)
        Me.TabPage4.Controls.Add(Me.cmbPrognosisType)
        Me.TabPage4.Controls.Add(Me.SwTextBox3)
        Me.TabPage4.Controls.Add(Me.SwLabel16)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(852, 528)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Misc."
        '
        'txtPrognosisLevel
        '
        Me.txtPrognosisLevel.EnableSpellChecking = False
        Me.txtPrognosisLevel.Location = New System.Drawing.Point(503, 187)
        Me.txtPrognosisLevel.MaxLength = 30
        Me.txtPrognosisLevel.Name = "txtPrognosisLevel"
        Me.txtPrognosisLevel.Size = New System.Drawing.Size(48, 24)
        Me.txtPrognosisLevel.TabIndex = 380
        Me.txtPrognosisLevel.Visible = False
        Me.txtPrognosisLevel.Z_Val_FieldReference = Nothing
        Me.txtPrognosisLevel.Z_Val_MaskEdit = ""
        Me.txtPrognosisLevel.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.txtPrognosisLevel.Z_Val_Required = False
        Me.txtPrognosisLevel.Z_Val_ShowErrorIcon = False
        Me.txtPrognosisLevel.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.txtPrognosisLevel.Z_Val_ValidText = Nothing
        Me.txtPrognosisLevel.ZColumnName = "prognosis"
        Me.txtPrognosisLevel.ZControlId = 0
        Me.txtPrognosisLevel.ZDataType = ""
        Me.txtPrognosisLevel.ZIsKey = False
        Me.txtPrognosisLevel.ZNotesMiscKey = False
        Me.txtPrognosisLevel.ZScreenPartId = 0
        Me.txtPrognosisLevel.ZTableName = ""
        '
        'SwTextBox5
        '
        Me.SwTextBox5.EnableSpellChecking = False
        Me.SwTextBox5.Location = New System.Drawing.Point(189, 250)
        Me.SwTextBox5.MaxLength = 8
        Me.SwTextBox5.Name = "SwTextBox5"
        Me.SwTextBox5.Size = New System.Drawing.Size(308, 24)
        Me.SwTextBox5.TabIndex = 379
        Me.SwTextBox5.Z_Val_FieldReference = Nothing
        Me.SwTextBox5.Z_Val_MaskEdit = ""
        Me.SwTextBox5.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox5.Z_Val_Required = False
        Me.SwTextBox5.Z_Val_ShowErrorIcon = False
        Me.SwTextBox5.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox5.Z_Val_ValidText = Nothing
        Me.SwTextBox5.ZColumnName = "exam_price"
        Me.SwTextBox5.ZControlId = 0
        Me.SwTextBox5.ZDataType = ""
        Me.SwTextBox5.ZIsKey = False
        Me.SwTextBox5.ZNotesMiscKey = False
        Me.SwTextBox5.ZScreenPartId = 0
        Me.SwTextBox5.ZTableName = ""
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(12, 253)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(154, 23)
        Me.Label32.TabIndex = 378
        Me.Label32.Text = "Examination Price:"
        '
        'SwTextBox4
        '
        Me.SwTextBox4.EnableSpellChecking = False
        Me.SwTextBox4.Location = New System.Drawing.Point(189, 220)
        Me.SwTextBox4.MaxLength = 8
        Me.SwTextBox4.Name = "SwTextBox4"
        Me.SwTextBox4.Size = New System.Drawing.Size(308, 24)
        Me.SwTextBox4.TabIndex = 377
        Me.SwTextBox4.Z_Val_FieldReference = Nothing
        Me.SwTextBox4.Z_Val_MaskEdit = ""
        Me.SwTextBox4.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox4.Z_Val_Required = False
        Me.SwTextBox4.Z_Val_ShowErrorIcon = False
        Me.SwTextBox4.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox4.Z_Val_ValidText = Nothing
        Me.SwTextBox4.ZColumnName = "custom_price"
        Me.SwTextBox4.ZControlId = 0
        Me.SwTextBox4.ZDataType = ""
        Me.SwTextBox4.ZIsKey = False
        Me.SwTextBox4.ZNotesMiscKey = False
        Me.SwTextBox4.ZScreenPartId = 0
        Me.SwTextBox4.ZTableName = ""
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(12, 223)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(171, 23)
        Me.Label31.TabIndex = 376
        Me.Label31.Text = "Custom Orthotic Price:"
        '
        'SwLabel23
        '
        Me.SwLabel23.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel23.Location = New System.Drawing.Point(12, 280)
        Me.SwLabel23.Name = "SwLabel23"
        Me.SwLabel23.Size = New System.Drawing.Size(120, 24)
        Me.SwLabel23.TabIndex = 375
        Me.SwLabel23.Text = "Paid in Full:"
        Me.SwLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel23.ZControlId = 0
        '
        'cmbPaidInFull
        '
        Me.cmbPaidInFull.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaidInFull.Location = New System.Drawing.Point(189, 280)
        Me.cmbPaidInFull.Name = "cmbPaidInFull"
        Me.cmbPaidInFull.Size = New System.Drawing.Size(308, 26)
        Me.cmbPaidInFull.TabIndex = 374
        Me.cmbPaidInFull.ZColumnName = "paid_in_full"
        Me.cmbPaidInFull.ZComboBoxId = -90
        Me.cmbPaidInFull.ZControlId = 0
        Me.cmbPaidInFull.ZDataType = "String"
        Me.cmbPaidInFull.ZIsKey = False
        Me.cmbPaidInFull.ZTableName = ""
        '
        'SwLabel22
        '
        Me.SwLabel22.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel22.Location = New System.Drawing.Point(12, 185)
        Me.SwLabel22.Name = "SwLabel22"
        Me.SwLabel22.Size = New System.Drawing.Size(120, 24)
        Me.SwLabel22.TabIndex = 373
        Me.SwLabel22.Text = "Prognosis Level:"
        Me.SwLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel22.ZControlId = 0
        '
        'cmbPrognosisType
        '
        Me.cmbPrognosisType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrognosisType.Location = New System.Drawing.Point(189, 185)
        Me.cmbPrognosisType.Name = "cmbPrognosisType"
        Me.cmbPrognosisType.Size = New System.Drawing.Size(308, 26)
        Me.cmbPrognosisType.TabIndex = 372
        Me.cmbPrognosisType.ZColumnName = ""
        Me.cmbPrognosisType.ZComboBoxId = 20
        Me.cmbPrognosisType.ZControlId = 0
        Me.cmbPrognosisType.ZDataType = "String"
        Me.cmbPrognosisType.ZIsKey = False
        Me.cmbPrognosisType.ZTableName = ""
        '
        'SwTextBox3
        '
        Me.SwTextBox3.BackColor = System.Drawing.Color.PapayaWhip
        Me.SwTextBox3.EnableSpellChecking = False
        Me.SwTextBox3.Location = New System.Drawing.Point(103, 16)
        Me.SwTextBox3.MaxLength = 3000
        Me.SwTextBox3.Multiline = True
        Me.SwTextBox3.Name = "SwTextBox3"
        Me.SwTextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SwTextBox3.Size = New System.Drawing.Size(691, 154)
        Me.SwTextBox3.TabIndex = 371
        Me.SwTextBox3.Z_Val_FieldReference = Nothing
        Me.SwTextBox3.Z_Val_MaskEdit = ""
        Me.SwTextBox3.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.none
        Me.SwTextBox3.Z_Val_Required = False
        Me.SwTextBox3.Z_Val_ShowErrorIcon = False
        Me.SwTextBox3.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.auto
        Me.SwTextBox3.Z_Val_ValidText = Nothing
        Me.SwTextBox3.ZColumnName = "misc_note"
        Me.SwTextBox3.ZControlId = 0
        Me.SwTextBox3.ZDataType = Nothing
        Me.SwTextBox3.ZIsKey = False
        Me.SwTextBox3.ZNotesMiscKey = False
        Me.SwTextBox3.ZScreenPartId = 26
        Me.SwTextBox3.ZTableName = Nothing
        '
        'SwLabel16
        '
        Me.SwLabel16.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel16.Location = New System.Drawing.Point(12, 16)
        Me.SwLabel16.Name = "SwLabel16"
        Me.SwLabel16.Size = New System.Drawing.Size(95, 23)
        Me.SwLabel16.TabIndex = 370
        Me.SwLabel16.Text = "Comments:"
        Me.SwLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel16.ZControlId = 0
        '
        'PatientOrthoticsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(940, 559)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "PatientOrthoticsEdit"
        Me.Text = "Patient Orthotics"
        Me.ZTableName = "patient_orthotics"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.fgSelectedCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgAvailableCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
