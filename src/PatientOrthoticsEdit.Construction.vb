' Builds the form for adding or editing one patient's orthotic order. The constructor puts the two
' IDs into text boxes and uses an orthotic ID of zero to choose add mode. It then fills the form's
' combo boxes and ticks both date pickers. Dispose releases the designer's component container
' before handing off to the base form.
Imports Melralin.Solutions
Imports Melralin.Solutions.patient

Partial Public Class PatientOrthoticsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

#Region "Declarations"
    Dim CategoryId As New ArrayList
    ''' <summary>
    ''' Starts False, and nothing in the constructor changes it.
    ''' </summary>
    Dim enableSelectedIndexChange As Boolean = False
    Dim markedText As String = ""
    Dim markedLabel As String = ""

#End Region

    Public Sub New(ByVal patientID As Integer, ByVal OrthoticId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        txtPatientID.Text = CStr(patientID)
        ' Both IDs are kept only as text in these boxes, so other code must read them back from
        ' the controls. For example, New(42, 7) leaves "42" and "7" here.
        txtOrthoticId.Text = CStr(OrthoticId)

        ' Zero marks a new order. For example, New(42, 0) sets the add-mode title and ends with
        ' both dates at today. Any other ID, such as 7, only changes the title and leaves the
        ' dates as the designer set them.
        If OrthoticId = 0 Then
            Me.Text = "Add New Orthotic Order"
            Me.dtpVisitDate.Value = #10/20/2001#
            Me.dtpVisitDate.Value = Today
            Me.dtpDispensingDt.Value = #10/20/2001#
            Me.dtpDispensingDt.Value = Today
        Else
            Me.Text = "Edit Existing Orthotic Order"
        End If

        ' Loading comes after InitializeComponent because the combo box controls only exist once
        ' the designer code has run.
        cmbOrthoticType.LoadComboBox()
        cmbProvider.LoadComboBox()
        cmbAbnPatL.LoadComboBox()
        cmbAbnPatR.LoadComboBox()
        cmbAntShinL.LoadComboBox()
        cmbAntShinR.LoadComboBox()
        cmbBowLegL.LoadComboBox()
        cmbBowLegR.LoadComboBox()
        cmbBunionsL.LoadComboBox()
        cmbBunionsR.LoadComboBox()
        cmbCalcPosNonL.LoadComboBox()
        cmbCalcPosNonR.LoadComboBox()
        cmbCalcWeightL.LoadComboBox()
        cmbCalcWeightR.LoadComboBox()
        cmbDorsiEquinL.LoadComboBox()
        cmbDorsiEquinR.LoadComboBox()
        cmbDropFootL.LoadComboBox()
        cmbDropFootR.LoadComboBox()
        cmbFootRotL.LoadComboBox()
        cmbFootRotR.LoadComboBox()
        cmbGreatToeL.LoadComboBox()
        cmbGreatToeR.LoadComboBox()
        cmbHalluxL.LoadComboBox()
        cmbHalluxR.LoadComboBox()
        cmbHeelL.LoadComboBox()
        cmbHeelR.LoadComboBox()
        cmbMedialArchL.LoadComboBox()
        cmbMedialArchR.LoadComboBox()
        cmbMedialArchNonR.LoadComboBox()
        cmbMedialArchNonL.LoadComboBox()
        cmbMidtarsalL.LoadComboBox()
        cmbMidTarsalR.LoadComboBox()
        cmbOneLegL.LoadComboBox()
        cmbOneLegR.LoadComboBox()
        cmbOverproL.LoadComboBox()
        cmbOverproR.LoadComboBox()
        cmbOversupL.LoadComboBox()
        cmbOversupR.LoadComboBox()
        cmbRayL.LoadComboBox()
        cmbRayR.LoadComboBox()
        cmbSacroRestrictL.LoadComboBox()
        cmbSacroRestrictR.LoadComboBox()
        cmbShoeSizeL.LoadComboBox()
        cmbShoeSizeR.LoadComboBox()
        cmbSubtalarL.LoadComboBox()
        cmbSubtalarR.LoadComboBox()
        cmbSurgHistL.LoadComboBox()
        cmbSurgHistR.LoadComboBox()
        cmbTransArchL.LoadComboBox()
        cmbTransArchR.LoadComboBox()
        cmbTransArchProneL.LoadComboBox()
        cmbTransArchProneR.LoadComboBox()
        cmbWearL.LoadComboBox()
        cmbWearR.LoadComboBox()
        cmbWearTypeL.LoadComboBox()
        cmbWearTypeR.LoadComboBox()
        cmbOffice.LoadComboBox()
        cmbPaidInFull.LoadComboBox()
        cmbPrognosisType.LoadComboBox()

        cmbDorsiFlexLeft.LoadComboBox()
        cmbDorsiFlexRight.LoadComboBox()
        cmbPlantFlexLeft.LoadComboBox()
        cmbPlantFlexRight.LoadComboBox()
        cmbInverLeft.LoadComboBox()
        cmbInverRight.LoadComboBox()
        cmbEversLeft.LoadComboBox()
        cmbEversRight.LoadComboBox()
        cmbAbductLeft.LoadComboBox()
        cmbAbductRight.LoadComboBox()
        cmbAdductLeft.LoadComboBox()
        cmbAdductRight.LoadComboBox()

        ' This runs after the If block, so the date pickers are ticked in both add and edit mode.
        Me.dtpVisitDate.Checked = True
        Me.dtpDispensingDt.Checked = True

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, which means an explicit Dispose
        ' call rather than finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs in both cases, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
End Class
