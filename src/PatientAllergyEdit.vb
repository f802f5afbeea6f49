''' <summary>
''' Add or edit form for one patient's medication allergy, built on a base form whose overridden
''' hooks run key creation, validation, loading and saving against the current row of ZTableName in
''' myDataset. The constructor titles the form by whether the allergy id is zero and keeps a custom
''' reaction text that LoadComplete puts into cmbReaction for existing records. SaveBegin adds any
''' typed reaction missing from the list before the save, and SaveComplete raises PopulateGrid so a
''' listener can refresh.
''' </summary>
Public Class PatientAllergyEdit

    Public Event PopulateGrid()
    Dim strCustReact As String
    ''' <summary>
    ''' Stays True until LoadComplete ends, so status changes made while loading do not reset
    ''' SwDateTimePicker1.
    ''' </summary>
    Dim binitialize As Boolean = True

    Public Sub New(ByVal pnPatientId As Integer, ByVal pnMedicationAllergyId As Integer, ByVal strCustomReaction As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.

        InitializeComponent()
        ' An allergy id of 0 means a new record.
        If pnMedicationAllergyId = 0 Then
            Me.Text = "Add New Medication Allergy"
        Else
            Me.Text = "Edit Existing Medication Allergy "
        End If
        txtMedicationAllergyId.Text = pnMedicationAllergyId.ToString
        txtPatientId.Text = pnPatientId.ToString
        cmbStatus.LoadComboBox()
        cmbReaction.LoadComboBox()

        strCustReact = strCustomReaction

    End Sub

    Public Overrides Function GetNewKey() As Boolean
        ' Writes a key from GetKey into medication_allergy_id of the bound current row.
        Me.BindingContext(myDataset, ZTableName).Current("medication_allergy_id") = melralin.solutions.globals.swglobals.GetKey(ZTableName, "medication_allergy_id")
        Return True
    End Function

    Public Overrides Function SaveComplete() As Boolean
        RaiseEvent PopulateGrid()
    End Function

    Public Overrides Function ValidateForm() As Boolean
        ' A blank Text equals Nothing in Visual Basic, so empty fields queue a message through
        ' AddErrorMessage.
        If txtMedication.Text = Nothing Then
            AddErrorMessage("Please enter a value for the Medication field.")
        End If
        If cmbReaction.Text = Nothing Then
            AddErrorMessage("Please enter a value for the reaction field.")
        End If

        If cmbStatus.Text = Nothing Then
            AddErrorMessage("Please enter a value for the status field.")

        End If

        Return True
    End Function

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        'Need to remove the style of drop down list or you cant requery the proc.
        cmbReaction.DropDownStyle = ComboBoxStyle.DropDown


        dtpAllergyDateEntry.bInitializing = False
        dtpAllergyDateEntry.bStayFalse = False
        SwDateTimePicker1.bInitializing = False
        SwDateTimePicker1.bStayFalse = False

        ' New records default to Active, with today as both the effective date and the picker
        ' value.
        If bnew = True Then
            cmbStatus.Text = "Active"
            Me.SwDateTimePicker1.Enabled = False
            dtpAllergyDateEntry.Checked = True
            Me.BindingContext(myDataset, ZTableName).Current("effective_dt") = Today
            dtpAllergyDateEntry.Value = Today
        Else
            ' Restores the custom reaction text passed to the constructor.
            cmbReaction.Text = strCustReact
            If cmbStatus.Text = "Active" Then
                Me.SwDateTimePicker1.Enabled = False
            ElseIf cmbStatus.Text = "InActive" Then
                Me.SwDateTimePicker1.Enabled = True
            End If
        End If
        binitialize = False


    End Function

    Public Overrides Function SaveBegin() As Boolean
        Dim nSelectedIndex As Integer = -1
        Dim sSelected As String

        sSelected = cmbReaction.Text

        ' FindStringExact returns -1 when the text matches no item; a typed "Hives" that is not in
        ' the list is then added as both text and value and written to the reaction column.
        nSelectedIndex = cmbReaction.FindStringExact(cmbReaction.Text)

        If (nSelectedIndex = -1) Then
            cmbReaction.AddItemString(sSelected, sSelected)
            cmbReaction.SelectedValue = sSelected
            Me.BindingContext(myDataset, ZTableName).Current("reaction") = sSelected
        End If

        ' An Active status clears closed_dt to DBNull.
        If cmbStatus.Text = "Active" Then
            Me.BindingContext(myDataset, ZTableName).Current("closed_dt") = System.DBNull.Value
        End If

        Return True
    End Function

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        If Not binitialize Then
            ' Choosing InActive enables and checks SwDateTimePicker1 with today's date, and Active
            ' unchecks and disables it.
            If cmbStatus.Text = "Active" Then
                Me.SwDateTimePicker1.Enabled = False
                Me.SwDateTimePicker1.Checked = False
            ElseIf cmbStatus.Text = "InActive" Then
                Me.SwDateTimePicker1.Enabled = True
                Me.SwDateTimePicker1.Checked = True
                Me.SwDateTimePicker1.Value = Today
            End If
        End If
    End Sub
End Class
