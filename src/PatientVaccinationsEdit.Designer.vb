Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid

Partial Class PatientVaccinationsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

    Friend WithEvents lblManufacturer As System.Windows.Forms.Label
    Friend WithEvents lblManCode As System.Windows.Forms.Label
    Friend WithEvents lblLot As System.Windows.Forms.Label
    Friend WithEvents lblinjectionSite As System.Windows.Forms.Label
    Friend WithEvents lblinjectionRoute As System.Windows.Forms.Label
    Friend WithEvents lblBeginTime As System.Windows.Forms.Label
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SwTextBox4 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwTextBox5 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtExpDate As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents dtpExpDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbCdcObservationIdentifier As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtRoute As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtInjectionSite As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cmbRoute As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbSite As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwTextBox10 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwTextBox9 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbFinancialClass As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbImmunizationInfoSource As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbDocument As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnRemovePublication As C1.Win.C1Input.C1Button
    Friend WithEvents btnAddPublication As C1.Win.C1Input.C1Button
    Friend WithEvents fgPublicationPresented As C1.Win.C1FlexGrid.C1FlexGrid
End Class
