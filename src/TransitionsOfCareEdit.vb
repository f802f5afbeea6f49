Imports melralin.solutions.globals

Public Class TransitionsOfCareEdit
    Inherits swfrmStandardSave.swfrmStandardSave


#Region "Class Level Variables"
    Public Event Populate()
    Private _TransitionId As Integer
#End Region

#Region "C'tor"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="TransitionId">Inputted Transition Of Care Id</param>
    Public Sub New(ByVal TransitionId As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        _TransitionId = TransitionId

        'Load our Combo Boxes
        Me.cmbStatus.LoadComboBox()
        Me.cmbProvider.LoadComboBox()
        Me.cmbTransitionType.LoadComboBox()

        Me.dtpTransitionDt.Checked = True
        ' Zero means a new record; any other id edits an existing one.
        If TransitionId = 0 Then
            Me.Text = "Add New Transition Of Care"
        Else
            Me.Text = "Edit Existing Transition Of Care "
        End If

        ' The patient comes from the global current patient, so the form must be opened while that
        ' patient is current.
        Me.txtPatientId.Text = melralin.solutions.globals.swglobals.gnCurrentPatientId.ToString
        Me.txtTransitionId.Text = TransitionId.ToString

    End Sub
#End Region

#Region "Overridden Methods"
    ''' <summary>
    ''' Loads all our controls
    ''' </summary>
    ''' <param name="bnew">If this is for a new record</param>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Me.dtpTransitionDt.bInitializing = False
        Me.dtpTransitionDt.bStayFalse = False
        Me.dtpTransitionDt.Checked = True

        If bnew Then
            ' The bound row and the picker are both set, so they agree on today's date.
            Me.BindingContext.Item(Me.myDataset, Me.ZTableName).Current("transition_dt") = Today
            Me.dtpTransitionDt.Value = Today
        End If

        ' For a new record this puts back 0.
        Me.txtTransitionId.Text = _TransitionId.ToString

    End Function

    ''' <summary>
    ''' Uses our Global GetKey function to retrieve a new transition key and sets the current patient id
    ''' </summary>
    Public Overrides Function GetNewKey() As Boolean
        ' The new key and patient id go into the current bound row, not the hidden text boxes.
        Me.BindingContext.Item(Me.myDataset, Me.ZTableName).Current("transition_id") = swglobals.GetKey(Me.ZTableName, "transition_id")
        Me.BindingContext.Item(Me.myDataset, Me.ZTableName).Current("patient_id") = swglobals.gnCurrentPatientId
        Return True
    End Function

    ''' <summary>
    ''' Notifies listeners once our information is saved
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        RaiseEvent Populate()
    End Function

    ''' <summary>
    ''' Validates our window information
    ''' </summary>
    Public Overrides Function ValidateForm() As Boolean
        ' A blank Text means nothing was picked. Each missing field adds its own message, so all
        ' three can be reported together.
        If Me.cmbProvider.Text = "" Then
            AddErrorMessage("Please select a Provider.")
        End If

        If Me.cmbStatus.Text = "" Then
            AddErrorMessage("Please select a Status.")
        End If

        If Me.cmbTransitionType.Text = "" Then
            AddErrorMessage("Please select a Type.")
        End If

        Return True
    End Function
#End Region

End Class
