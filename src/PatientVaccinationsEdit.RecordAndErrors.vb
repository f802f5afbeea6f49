' Backs a vaccination edit form: it fills the form's date pickers and lookup combos from the bound
' record, converts the chosen route and site descriptions to code values, and writes everything
' back to the current row on save. Two grids are managed next to the record. fgErrors is read from
' and written to mark_error_vaccination, keyed by patient and txtVaccinationID.
' fgPublicationPresented holds the statements presented, with dates looked up in VISBarcodes.
' Reads go through gDBConnection1 and writes through gDBConnection2, and SaveComplete reloads the
' error grid and then raises updateVaccinations.
Imports System.Data.SqlClient
Imports System.Globalization

Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Partial Public Class PatientVaccinationsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave


#Region "Events"

    ''' <summary>
    ''' Raised at the end of SaveComplete, once the error grid has been reloaded, so listeners can
    ''' refresh their own vaccination lists.
    ''' </summary>
    Public Event updateVaccinations As updateVaccinationsEventHandler
#End Region

#Region "Overrides"

    ''' <summary>
    ''' Switching the combos to DropDown lets the user type free text; GetRouteCodeSet later matches
    ''' cmbRoute.Text and cmbSite.Text against descriptions.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Me.cmbSite.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbCompletionStatus.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbFinancialClass.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbVaccinations.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbRoute.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbStatus.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbRefuse.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbCdcObservationIdentifier.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbFinancialClass.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbPublicityCode.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbImmunizationInfoSource.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbDocument.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbOrderingPv.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbAdministeringPv.DropDownStyle = ComboBoxStyle.DropDown
        Me.cmbOffice.DropDownStyle = ComboBoxStyle.DropDown

        ' Publications and the error grid only apply to a record that already exists, so a new
        ' record skips both.
        If bnew = False Then
            LoadPublicationPresented()
            Me.fgErrors.Enabled = True
        End If

        Me.txtInjectionSite.Text = Me.cmbSite.SelectedValue
        Me.txtRoute.Text = Me.cmbRoute.SelectedValue

        ' The add/edit branch is chosen by the window caption, not by bnew: only the exact caption
        ' "Add New Vaccination" gets today's date in every picker and millilitre units.
        If Me.Text = "Add New Vaccination" Then
            Me.txtUnits.Text = "millileters"
            Me.txtUnitSymbol.Text = "mL"
            Me.dtpStart.Value = Today()
            Me.dtpEnd.Value = Today()
            Me.dtpExpDate.Value = Today()
            Me.dtpPublishedDT.Value = Today()
            Me.dtpPresentedDT.Value = Today()
            Me.dtpPubEffctDt.Value = Today()
            Me.dtpRegStatDt.Value = Today()
        Else
            ' When editing, each picker is loaded from the current row of ZTableName in myDataset;
            ' SaveBegin writes the same columns back.
            Me.dtpStart.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("start_dt")
            Me.dtpEnd.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("end_dt")
            Me.dtpExpDate.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("substance_expiration_date")
            Me.dtpPublishedDT.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("statement_published_date")
            Me.dtpPresentedDT.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("statement_presentation_date")
            Me.dtpPubEffctDt.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("publicity_code_effective_date")
            Me.dtpRegStatDt.Value = BindingContext(Me.myDataset, Me.ZTableName).Current("immunization_registry_status_effective_date")
        End If

        Me.txtStartDT.Visible = False
        Me.txtEndDt.Visible = False

        ' An empty employee box defaults to the signed-in employee held in gnEmployeeId.
        If Me.txtEmployee.Text = "" Then
            Me.txtEmployee.Text = gnEmployeeId.ToString
        End If

        PopulateErrors()

        bLoadComplete = True
    End Function

#End Region

#Region "Functions/Sub Routines"

    ''' <summary>
    ''' Rebuilds the error grid from the database for the current patient and txtVaccinationID.
    ''' </summary>
    Public Sub PopulateErrors()
        Dim dr As SqlDataReader
        Dim sqlQuery As String
        Dim Row As C1.Win.C1FlexGrid.Row
        ' Setting the count to 1 keeps only the header row and clears the old data rows before
        ' they are re-read.
        Me.fgErrors.Rows.Count = 1

        sqlQuery = "SELECT error_id, word, field_name FROM mark_error_vaccination where patient_id = @patient_id AND vaccination_id = @vaccination_id "
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sqlQuery, New SqlParameter("@patient_id", gnCurrentPatientId), New SqlParameter("@vaccination_id", Me.txtVaccinationID.Text))

        While dr.Read
            Row = fgErrors.Rows.Add
            Me.fgErrors.Item(Row.Index, "error_id") = intNullToEmpty(dr("error_id"))
            Me.fgErrors.Item(Row.Index, "word") = sNullToEmpty(dr("word"))
            Me.fgErrors.Item(Row.Index, "field_name") = sNullToEmpty(dr("field_name"))
        End While

        dr.Close()

    End Sub

    ''' <summary>
    ''' Saves each data row of fgErrors. A row with an empty error_id is inserted under a new key
    ''' from GetKey. Any other row is updated in place by its error_id.
    ''' </summary>
    Public Sub SaveErrors()
        Dim sQuery As String
        Dim key As Integer
        Dim params As SqlParameter()
        For Each Row As C1.Win.C1FlexGrid.Row In fgErrors.Rows
            ' Row 0 is the grid header and is never saved.
            If Row.Index > 0 Then
                If (Row("error_id") = Nothing) Then
                    sQuery = "INSERT INTO mark_error_vaccination(error_id, patient_id, vaccination_id, word, field_name) Values("
                    key = GetKey("mark_error_vaccination", "error_id")
                    sQuery = sQuery & "@error_id, @patient_id, @vaccination_id, @word, @field_name ) "
                    ' The new key is not written back into the grid, which is why SaveComplete
                    ' calls PopulateErrors to reload the rows with their ids.
                    params = New SqlParameter() {New SqlParameter("@error_id", key), New SqlParameter("@patient_id", gnCurrentPatientId), New SqlParameter("@vaccination_id", Me.txtVaccinationID.Text), New SqlParameter("@word", "" & Row("word")), New SqlParameter("@field_name", "" & Row("field_name"))}
                Else
                    sQuery = "UPDATE mark_error_vaccination SET word = @word, field_name = @field_name WHERE error_id = @error_id"
                    params = New SqlParameter() {New SqlParameter("@word", Row("word").ToString), New SqlParameter("@field_name", Row("field_name").ToString), New SqlParameter("@error_id", Row("error_id").ToString)}
                End If

                dbHelper.ExecuteNonQuery(gDBConnection2, CommandType.Text, sQuery, params)
            End If
        Next
    End Sub

    ''' <summary>
    ''' GetRouteCodeSet has to run before the copies below, because it replaces txtRoute and
    ''' txtInjectionSite with code values; after it, the row gets codes and not descriptions.
    ''' </summary>
    Public Overrides Function SaveBegin() As Boolean

        'get route and injection site code_value
        GetRouteCodeSet()

        BindingContext(Me.myDataset, Me.ZTableName).Current("start_dt") = Me.dtpStart.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("end_dt") = Me.dtpEnd.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("substance_expiration_date") = Me.dtpExpDate.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("injection_route") = Me.txtRoute.Text
        BindingContext(Me.myDataset, Me.ZTableName).Current("injection_site") = Me.txtInjectionSite.Text
        BindingContext(Me.myDataset, Me.ZTableName).Current("statement_published_date") = Me.dtpPublishedDT.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("statement_presentation_date") = Me.dtpPresentedDT.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("employee_id") = Me.txtEmployee.Text
        BindingContext(Me.myDataset, Me.ZTableName).Current("publicity_code_effective_date") = Me.dtpPubEffctDt.Value
        BindingContext(Me.myDataset, Me.ZTableName).Current("immunization_registry_status_effective_date") = Me.dtpRegStatDt.Value

        'Update the errors
        SaveErrors()
        SavePublicationPresented()
        Return True
    End Function

    ''' <summary>
    ''' Each failed check adds a message through AddErrorMessage and the function itself returns
    ''' True.
    ''' </summary>
    Public Overrides Function ValidateForm() As Boolean
        If Me.cmbVaccinations.Text = Nothing Then
            AddErrorMessage("Please enter a value for the Vaccination field.")
        End If

        If Me.cbHistoricalRecord.Checked Then

        Else
            ' Site and route are required unless the record is historical, or unless a refusal is
            ' entered in cmbRefuse and SwCheckBox2 is checked.
            If (Me.cmbRefuse.Text = "") Or (Me.SwCheckBox2.Checked = False) Then
                If Me.txtInjectionSite.Text = Nothing Then
                    AddErrorMessage("Please enter a value for the Injection Site field.")
                End If

                If Me.txtRoute.Text = Nothing Then
                    AddErrorMessage("Please enter a value for the Injection Route field.")

                End If
            End If
        End If

        ' An office value of 0 is treated as no office chosen.
        If Me.cmbOffice.SelectedValue = 0 Then
            AddErrorMessage("Please enter a value for the Office field.")
        End If

        If Me.cmbCompletionStatus.Text = Nothing Then
            AddErrorMessage("Please enter a value for the Completion Status field.")
        End If


        ' Every publication row must have a description, both dates, description_cvx and a
        ' non-zero uncertain_formulation_cvx. A single message covers any number of incomplete
        ' rows.
        Dim completePublish As Boolean = True
        For Each Row As C1.Win.C1FlexGrid.Row In Me.fgPublicationPresented.Rows
            If Row.Index > 0 Then
                If Row("description") = "" Or Row("date_presented") = Nothing Or Row("date_published") = Nothing Or Row("description_cvx") = "" Or Row("uncertain_formulation_cvx") = 0 Then
                    completePublish = False
                End If
            End If
        Next
        If completePublish = False Then
            AddErrorMessage("Please make sure that all the fields in the publications tab have a value before proceeding.")
        End If

        Return True
    End Function

    ''' <summary>
    ''' Takes the next patient_vaccinations key and mirrors it into txtVaccinationID, the value that
    ''' PopulateErrors and SaveErrors use as vaccination_id.
    ''' </summary>
    Public Overrides Function GetNewKey() As Boolean
        BindingContext(Me.myDataset, Me.ZTableName).Current("vaccination_id") = GetKey("patient_vaccinations", "vaccination_id")
        Me.txtVaccinationID.Text = BindingContext(Me.myDataset, Me.ZTableName).Current("vaccination_id")
        Return True
    End Function

    Public Overrides Function SaveComplete() As Boolean


        'update errors
        PopulateErrors()

        RaiseEvent updateVaccinations()
    End Function

    ''' <summary>
    ''' Looks up the code values for the typed route and site descriptions. The query cross-joins
    ''' route_code_set and body_site, each filtered by its own description. If several rows match,
    ''' the last one read wins. If none match, both text boxes keep their earlier values.
    ''' </summary>
    Private Sub GetRouteCodeSet()
        Dim sqlString As String
        Dim dr As SqlDataReader
        Dim arryObjectList As New ArrayList
        Dim key As Integer

        sqlString = "SELECT  r.code_value rcv, s.code_value FROM route_code_set r, body_site s " &
        "where r.description = @route " &
        "AND s.description = @site "

        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sqlString, New SqlParameter("@route", Me.cmbRoute.Text), New SqlParameter("@site", Me.cmbSite.Text))
        While dr.Read()
            Me.txtRoute.Text = sNullToEmpty(dr("rcv"))
            Me.txtInjectionSite.Text = sNullToEmpty(dr("code_value"))

        End While
        dr.Close()

    End Sub
#End Region

#Region "Publication Presented"
    ''' <summary>
    ''' A new start date becomes the end date's minimum and resets the end date to the same day.
    ''' Moving the start a week forward moves the end to that same day.
    ''' </summary>
    Private Sub dtpStart_TextChanged(sender As Object, e As EventArgs) Handles dtpStart.TextChanged
        If Me.dtpStart.Value Is System.DBNull.Value Then
            'do nothing
        Else
            Me.dtpEnd.Calendar.MinDate = Me.dtpStart.Value
            Me.dtpEnd.Value = CDate(Me.dtpStart.Value)
        End If
    End Sub

    ''' <summary>
    ''' The description column's choices come from publications, a pipe-separated list in the grid's
    ''' combo list format built by GetPublications.
    ''' </summary>
    Private Sub btnAddPublication_Click(sender As Object, e As EventArgs) Handles btnAddPublication.Click
        Me.fgPublicationPresented.Rows.Add()
        Me.fgPublicationPresented.Cols("description").ComboList = publications
    End Sub

    Private Sub btnRemovePublication_Click(sender As Object, e As EventArgs) Handles btnRemovePublication.Click
        If Me.fgPublicationPresented.Row > 0 Then
            ' A row with an id is deleted from publication_presented at once, without waiting for
            ' Save; a row with no id exists only in the grid.
            If Not Me.fgPublicationPresented(Me.fgPublicationPresented.Row, "publication_presented_id") = Nothing Then
                Dim sqlQuery As String

                sqlQuery = "DELETE FROM publication_presented WHERE publication_presented_id = @publication_presented_id"
                dbHelper.ExecuteNonQuery(gDBConnection2, CommandType.Text, sqlQuery, New SqlParameter("@publication_presented_id", Me.fgPublicationPresented(Me.fgPublicationPresented.Row, "publication_presented_id").ToString))
                Me.fgPublicationPresented.Rows.Remove(Me.fgPublicationPresented.Row)

            Else 'if it has no id then remove directly
                Me.fgPublicationPresented.Rows.Remove(Me.fgPublicationPresented.Row)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends each vis_encoded_text followed by "|" to whatever publications already holds, so a
    ''' second call adds the entries again.
    ''' </summary>
    Private Sub GetPublications()

        Dim dr As SqlDataReader

        Dim sqlQuery As String = "SELECT  vis_encoded_text FROM VISBarcodes"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sqlQuery)

        While dr.Read()
            publications = publications + sNullToEmpty(dr("vis_encoded_text")) + "|"
        End While

        dr.Close()
    End Sub
    ''' <summary>
    ''' Fills vis_barcodes_id and a short-date date_published for the given grid row from the
    ''' VISBarcodes entry whose text matches its description. With no match, both cells stay as they
    ''' were.
    ''' </summary>
    Private Sub GetPublishedDate(ByVal row As Integer)
        Dim dr As SqlDataReader

        Dim sqlQuery As String = "SELECT edition_date, vis_barcodes_id FROM VISBarcodes WHERE vis_encoded_text  = @description"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sqlQuery, New SqlParameter("@description", "" & Me.fgPublicationPresented(row, "description")))

        While dr.Read()
            Me.fgPublicationPresented(row, "vis_barcodes_id") = intNullToEmpty(dr("vis_barcodes_id"))
            Me.fgPublicationPresented(row, "date_published") = dtNullToEmpty(dr("edition_date")).ToShortDateString
        End While

        dr.Close()
    End Sub

    ''' <summary>
    ''' Only an edit to the description column on a data row triggers the lookup, so a manual change
    ''' to the date stays in place.
    ''' </summary>
    Private Sub fgPublicationPresented_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgPublicationPresented.AfterEdit
        If Me.fgPublicationPresented.Row > 0 Then
            If Me.fgPublicationPresented.Cols(e.Col).Name = "description" Then
                GetPublishedDate(Me.fgPublicationPresented.Row)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the index of each data row, skipping header row 0, to InsertPublicationPresented.
    ''' </summary>
    Private Sub SavePublicationPresented()
        For Each Row As C1.Win.C1FlexGrid.Row In Me.fgPublicationPresented.Rows
            If Row.Index > 0 Then
                InsertPublicationPresented(Row.Index)
            End If
        Next
    End Sub
#End Region


End Class
