Partial Class PatientLabResultsDetails
	Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Friend WithEvents SwLabel64 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel65 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirMiddle As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel66 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirIdentifier As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel67 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirLastName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel68 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel69 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel53 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel52 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel70 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents txtComment As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel71 As Melralin.Solutions.swWindowControls.swLabel
#Region " Windows Form Designer generated code "

    Public Sub New(ByVal LabResultId As Integer, ByVal LabResultTestId As Integer, ByVal LabResultObservId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        _LabResultId = LabResultId
        _LabResultTestId = LabResultTestId
        _LabResultObservId = LabResultObservId
        InitializeComponent()

        DisplaySelected()

    End Sub

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call

	End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel7 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel8 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel9 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel10 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel12 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel13 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel14 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel15 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOOtherDesignation As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPOAddress As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPOIdentifier As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPOCity As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPOState As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPOZip As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatFirstName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatMiddleName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatLastName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatRaceAlt As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatIdentifier As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents TabControl1 As Melralin.Solutions.swWindowControls.swTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtPatIdentifierType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel22 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel21 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel20 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel18 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPoUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel24 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPoUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel25 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPoNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel26 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel27 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdObsStart As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOrdRelevantInfo As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOrdPlacerNumber As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel28 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lblOrdPlacerNumber As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdReportDt As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel30 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdFillerNumber As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel31 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPoNumberIdent As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel32 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdGroupNumber As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel33 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdResultStatus As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOrdObsEnd As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel34 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel35 As Melralin.Solutions.swWindowControls.swLabel
#End Region

End Class
