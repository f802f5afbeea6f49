Imports melralin.solutions.standalone.clinical
Imports Melralin.Solutions.CWGlobals
Imports ExternalInterfaces.OOIS
Imports Newtonsoft.Json

Partial Public Class PatientVaccinationsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Being a String, this starts as Nothing rather than an empty string. Code that reads it
    ''' before it is first assigned must allow for Nothing.
    ''' </summary>
    Private publications As String
    ''' <summary>
    ''' Fields declared WithEvents bind any Handles clause in this partial class to whichever
    ''' control the field holds at the time. Assigning a new control moves those handlers to it, and
    ''' assigning Nothing detaches them. Renaming the field means renaming every Handles clause that
    ''' names it.
    ''' </summary>
    Friend WithEvents cbHistoricalRecord As Melralin.Solutions.swWindowControls.swCheckBox
    ''' <summary>
    ''' Each of these fields is Nothing until a control is assigned to it, so any code that touches
    ''' a control before the form's controls are created fails with a NullReferenceException.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderingPv As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents cmbAdministeringPv As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered text boxes and labels have no descriptive names, so find every use of one
    ''' before giving it a new role.
    ''' </summary>
    Friend WithEvents SwTextBox2 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwTextBox1 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents SwTextBox3 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SwTextBox11 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtPublishedDate and txtPresentedDate are text boxes, while dtpPresentedDT and
    ''' dtpPublishedDT are date editors. Declaring them side by side does not link their values, so
    ''' code that sets one must not assume the matching one changes too.
    ''' </summary>
    Friend WithEvents txtPublishedDate As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPresentedDate As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents dtpPresentedDT As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dtpPublishedDT As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SwTextBox12 As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbRefuse As Melralin.Solutions.swWindowControls.swComboBox
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach and replace these controls, so
    ''' changing a control's type here can break callers outside this form.
    ''' </summary>
    Friend WithEvents SwCheckBox2 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbOffice As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAdminNotes As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cmbCompletionStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbPublicityCode As Melralin.Solutions.swWindowControls.swComboBox
    ''' <summary>
    ''' fgErrors keeps its rows and columns on the grid instance itself, so assigning a different
    ''' grid to the field leaves the new one empty until it is filled again.
    ''' </summary>
    Friend WithEvents fgErrors As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnMark As Melralin.Solutions.swWindowControls.swButtonGeneric
    ''' <summary>
    ''' Also starts False and stays so until set explicitly.
    ''' </summary>
    Private bLoadComplete As Boolean
    ''' <summary>
    ''' The order of these declarations, such as 3, 2, 1, 5, 4, has no bearing on tab order or
    ''' layout. Those come from each control's TabIndex and its place in its parent's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents SwButtonGeneric3 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric2 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric1 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric5 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric4 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpPubEffctDt As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpRegStatDt As C1.Win.C1Input.C1DateEdit
    Friend WithEvents SwButtonGeneric6 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric7 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric8 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric9 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric10 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric11 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric12 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric13 As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents SwButtonGeneric14 As Melralin.Solutions.swWindowControls.swButtonGeneric
    ''' <summary>
    ''' A TabPage shows only after it is added to a TabControl's TabPages collection. Holding both
    ''' in fields does not place TabPage1 inside TabControl1.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmployee As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtFillerOrderNumber As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOrderControl As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so txtEndDT and txtEndDt name the same field, and
    ''' the DT and Dt endings make no difference to the compiler.
    ''' </summary>
    Friend WithEvents txtStartDT As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtEndDt As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents dtpEnd As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dtpStart As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtUnitSymbol As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents lblUnitsSymbol As System.Windows.Forms.Label
    ''' <summary>
    ''' Text boxes hold strings, so an ID read from txtVaccinationID or txtPatientID must be
    ''' converted before numeric use. CInt("42") gives 42, while CInt("") throws an
    ''' InvalidCastException.
    ''' </summary>
    Friend WithEvents txtVaccinationID As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientID As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtLot As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtManufacturerID As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtManufacturer As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtUnits As Melralin.Solutions.swWindowControls.swTextBox
    ''' <summary>
    ''' Converting txtAmount's text with CDbl follows the current culture. "2.5" gives 2.5 where the
    ''' decimal separator is a dot, but not under a culture that uses a comma.
    ''' </summary>
    Friend WithEvents txtAmount As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cmbVaccinations As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblVaccination As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    ''' <summary>
    ''' A label such as lblUnits only displays text, and its declaration neither stores nor checks
    ''' the value shown beside it.
    ''' </summary>
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be held here. It is
    ''' Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
