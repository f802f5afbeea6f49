Imports C1.Win.C1FlexGrid
Imports Melralin.Solutions.swWindowControls
Imports melralin.solutions.chirowrite.dbhelper


Partial Public Class PatientOrthoticsEdit
    Inherits Global.melralin.solutions.swfrmStandardSave.swfrmStandardSave

    Friend WithEvents cmbWearTypeL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbWearR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbWearL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbHeelR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel9 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel10 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel11 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbHeelL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SwCheckBox6 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox7 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox8 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox9 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox10 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox11 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox12 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox13 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox14 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox15 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox1 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox2 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox3 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox4 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox5 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox59 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox60 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox61 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox62 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox63 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cmbShoeSizeR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbShoeSizeL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents fgSelectedCodes As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SwTextBox10 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel123 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwTextBox3 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel16 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel17 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel18 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbOrthoticType As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel19 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel20 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbCategories As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel21 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbOffice As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwTextBox5 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents SwTextBox4 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents SwLabel23 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbPaidInFull As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel22 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbPrognosisType As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtPrognosisLevel As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents SwLabel24 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel25 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbHalluxR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbHalluxL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbRayR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbRayL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbMidTarsalR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbMidtarsalL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbSubtalarR As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbSubtalarL As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbAdductLeft As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbAdductRight As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbAbductLeft As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbAbductRight As Melralin.Solutions.swWindowControls.swComboBox

End Class
