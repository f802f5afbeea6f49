' Declares fields for a form built on the standard save form: designer-held tab pages, left and
' right combo boxes for inversion, eversion, dorsiflexion and plantar flexion, foot rotation,
' labels and a C1FlexGrid, plus private state and a Populate event. Each control is WithEvents, so
' its events can be bound with Handles clauses.
Option Explicit On
Option Strict On

Imports C1.Win.C1FlexGrid

Partial Public Class PatientOrthoticsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    Private SelectedPrognosisText As String
    Private publications As String

    ''' <summary>
    ''' A Boolean field starts as False until assigned.
    ''' </summary>
    Private bLoadComplete As Boolean

#Region " Windows Form Designer generated code "

    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Combo boxes come in Left and Right pairs, one pair per foot motion.
    ''' </summary>
    Friend WithEvents cmbInverRight As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbInverLeft As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbDorsiFlexLeft As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbPlantFlexRight As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbPlantFlexLeft As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbEversLeft As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbEversRight As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents cmbDorsiFlexRight As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel26 As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel27 As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents lblER As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel28 As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel29 As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel30 As melralin.solutions.swWindowControls.swLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmbFootRotL As melralin.solutions.swWindowControls.swComboBox
    Friend WithEvents lblVaccination As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents fgAvailableCodes As C1.Win.C1FlexGrid.C1FlexGrid

    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' The PopulateEventHandler delegate fixes the arguments passed by RaiseEvent to each
    ''' subscriber.
    ''' </summary>
    Public Event Populate As PopulateEventHandler

End Class
