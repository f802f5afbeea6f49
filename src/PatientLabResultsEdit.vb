' Edits one lab result row for the current patient on a standard save form, through its overridden
' load, key, save and validation hooks. The constructor titles the form by whether the id is zero,
' fills the id and patient fields, and loads the order list. LoadComplete then clears the loading
' flag, fills the linked-item list for the shown order and selects the stored order. For new rows
' it also sets the test date to today. Saving sets a numeric flag first, then raises an event and
' may open a clinical decisions viewer.
Imports melralin.solutions.globals.swglobals

Public Class PatientLabResultsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Stays True until LoadComplete, so the order combo's change handler ignores selection changes
    ''' raised while the constructor fills the list.
    ''' </summary>
    Dim bLoading As Boolean = True

    Sub New(ByVal resultId As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If resultId = 0 Then
            Me.Text = "Add New Lab Result"
        Else
            Me.Text = "Edit Existing Lab Result"
        End If

        txtLabResultId.Text = resultId

        txtPatientId.Text = gnCurrentPatientId

        ReLoadPatientLabs()
        cmbOrder.LoadComboBox()
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        bLoading = False

        ' Runs only when an order is shown; with empty text the linked-item list is left as it is.
        If cmbOrder.Text <> "" Then
            ReLoadPatientLabsItems(cmbOrder.SelectedValue.ToString)
            cmbLinkedItem.LoadComboBoxClearAllFirst()

            ' A null order_id selects -1 in the linked item list instead of assigning DBNull.
            If Me.BindingContext(myDataset, Me.ZTableName).Current("order_id") IsNot DBNull.Value Then
                cmbLinkedItem.SelectedValue = Me.BindingContext(myDataset, Me.ZTableName).Current("order_id")
            Else
                cmbLinkedItem.SelectedValue = -1
            End If
        End If

        ' New rows only: the picker's flags are reset and the long format is set before Value is
        ' assigned, so the date starts at today.
        If bnew Then
            dtpTestDate.bInitializing = False
            dtpTestDate.bStayFalse = False
            dtpTestDate.Format = DateTimePickerFormat.Long
            dtpTestDate.bSkipValueChangedFormating = True
            dtpTestDate.Value = Today
        End If

    End Function

    Public Overrides Function GetNewKey() As Boolean
        ' GetKey supplies the next lab_result_id for this table, written into the current bound
        ' row.
        Me.BindingContext(myDataset, Me.ZTableName).Current("lab_result_id") = GetKey(Me.ZTableName, "lab_result_id")

        Return True
    End Function

    Event UpdatePatientResults()

    Public Overrides Function SaveComplete() As Boolean

        RaiseEvent UpdatePatientResults()

        'clinical decision check
        Dim doneDecisions As New ArrayList
        ' The viewer opens only when RunClinicalDecisions returns at least one entry.
        doneDecisions = RunClinicalDecisions(gnCurrentPatientId)

        If doneDecisions.Count > 0 Then
            Dim ClinicalDecisionsWindow As New swClinicalDecisions.ClinicalDecisionsViewer(doneDecisions)
            CenterWindowInTab(ClinicalDecisionsWindow)
            ClinicalDecisionsWindow.Show()
        End If

    End Function

    Public Overrides Function SaveBegin() As Boolean
        ' IsNumeric decides the flag: a result of "5.4" stores "Y", while "positive" stores "N".
        If IsNumeric(txtTestResultValue.Text) Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("numeric_result") = "Y"
        Else
            Me.BindingContext(myDataset, Me.ZTableName).Current("numeric_result") = "N"
        End If

        Return True

    End Function
    Public Overrides Function ValidateForm() As Boolean

        ' Each empty field adds one message through AddErrorMessage, and the function returns True
        ' either way. The date counts as missing when the picker text reads "No Value".
        If dtpTestDate.Text = "No Value" Then
            AddErrorMessage("Please enter a date for the test date field.")
        End If

        If txtTestName.Text = Nothing Then
            AddErrorMessage("Please enter the test name for the test name field.")
        End If

        If txtTestResultValue.Text = Nothing Then
            AddErrorMessage("Please enter a value for the result value field.")
        End If

        If txtTestUnitMeasure.Text = Nothing Then
            AddErrorMessage("Please enter the unit measure for the unit measure field.")
        End If

        If txtNormalRange.Text = Nothing Then
            AddErrorMessage("Please enter the range for the normal range field.")
        End If

        If txtAbnormalFlag.Text = Nothing Then
            AddErrorMessage("Please enter a flag for the abnormal flag field.")
        End If

        If txtFacilityName.Text = Nothing Then
            AddErrorMessage("Please enter the facility name for the lab facility name field.")
        End If

        If txtFacilityState.Text = Nothing Then
            AddErrorMessage("Please enter the facility state for the lab facility state field.")
        End If

        If txtFacilityStreet.Text = Nothing Then
            AddErrorMessage("Please enter the facility street for the lab facility street field.")
        End If

        If txtFacilityZipCode.Text = Nothing Then
            AddErrorMessage("Please enter the facility zipcode for the lab facility zipcode field.")
        End If

        If txtFacilityCity.Text = Nothing Then
            AddErrorMessage("Please enter the facility city for the lab facility city field.")
        End If


        Return True

    End Function

    Private Sub cmbOrder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrder.SelectedIndexChanged
        ' After loading, picking another order reloads that order's items and clears and refills
        ' the linked item list, the same steps LoadComplete takes.
        If Not bLoading Then
            If cmbOrder.Text <> "" Then
                ReLoadPatientLabsItems(cmbOrder.SelectedValue.ToString)
                cmbLinkedItem.LoadComboBoxClearAllFirst()
            End If
        End If
    End Sub  'cmbOrder_SelectedIndexChanged
End Class
