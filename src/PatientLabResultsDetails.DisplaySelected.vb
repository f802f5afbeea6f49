' Fills the read-only fields of the lab result details form from the database. The record is
' chosen by the form's _LabResultId, _LabResultTestId and _LabResultObservId fields, which must be
' set before DisplaySelected is called. A first query joins the result, test and observation
' tables and copies patient, order, ordering provider, performing organisation and director values
' into text boxes. A second query then gathers the notes for the same observation into txtComment.
' Each reader is closed before the next step, and both run on the shared gDBConnection1.
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.globals.swglobals
Partial Public Class PatientLabResultsDetails
	Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

	Private Sub DisplaySelected()

		'Populate all controls with provided _LabResultId
		Dim strSQL As String
		Dim dtrResults As SqlClient.SqlDataReader

		' The column list is built in pieces. Each name read later through dtrResults("...") must
		' appear here, or that read fails at run time.
		strSQL = "select family_name, middle_initial, given_name, suffix, sex, date_of_birth, pat_id, race,race_alternative, pat_aa_namespace_id, pat_aa_universal_id, pat_aa_universal_type, pat_identifier_type, report_dt,po_identifier,po_namespace_id,po_universal_id,po_universal_type,fo_identifier,fo_namespace_id,fo_universal_id,fo_universal_type,pg_identifier, pg_namespace_id, pg_universal_id, pg_universal_type, observation_dt, observation_end_dt,results_report_dt,clinical_info, result_status,specimen_act_code,op_id_number,op_surname, op_given_name,op_middle_name,op_suffix,op_prefix, op_aa_namespace_id,op_aa_universal_id,op_aa_universal_type,op_identifier_type, op_name_type,"
		strSQL &= "org_name,org_identifier,org_type_code,"
		strSQL &= "org_aa_namespace_id,org_aa_universal_id,org_aa_universal_type,"
		strSQL &= "org_street_addr,org_city,org_state,org_zip,"
		strSQL &= "org_country,org_address_type,org_county_parish,"
		strSQL &= "org_dir_id,org_dir_surname,org_dir_given_name,org_dir_middle_name,"
		strSQL &= "org_dir_suffix,org_dir_prefix,org_dir_identifier,"
		strSQL &= "org_dir_type_code,org_dir_aa_namespace_id,org_dir_aa_universal_id,org_dir_aa_universal_type"
		' The three ids pick one result, test and observation, and the join conditions require
		' them to belong together. For ids 5, 2 and 9, a row comes back only if test 2 belongs to
		' result 5 and observation 9 belongs to test 2 of result 5. If they do not match, no row
		' is read and every text box keeps its previous contents.
		strSQL &= " from patient_lab_results a, patient_lab_results_tests b, patient_lab_results_observ c WHERE a.lab_result_id = " & _LabResultId.ToString & " and b.lab_result_test_id = " & _LabResultTestId.ToString & " and c.lab_result_observ_id = " & _LabResultObservId.ToString & " and a.lab_result_id = b.lab_result_id and b.lab_result_id = c.lab_result_id and b.lab_result_test_id = c.lab_result_test_id"

		dtrResults = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSQL)

		' The loop expects at most one row. If the join returns several, each row overwrites the
		' same boxes, and the last row read is the one shown.
		While dtrResults.Read
			txtPatFirstName.Text = sNullToEmpty(dtrResults("given_name"))
			txtPatMiddleName.Text = sNullToEmpty(dtrResults("middle_initial"))
			txtPatLastName.Text = sNullToEmpty(dtrResults("family_name"))
			txtPatSuffix.Text = sNullToEmpty(dtrResults("suffix"))
			' Birth date is the only value put through dtNullToEmpty and ToShortDateString, so it
			' is shown in the current culture's short date format.
			txtPatDateofBirth.Text = dtNullToEmpty(dtrResults("date_of_birth")).ToShortDateString
			txtPatGender.Text = sNullToEmpty(dtrResults("sex"))
			txtPatRace.Text = sNullToEmpty(dtrResults("race"))
			txtPatRaceAlt.Text = sNullToEmpty(dtrResults("race_alternative"))
			txtPatIdentifier.Text = sNullToEmpty(dtrResults("pat_id"))
			txtPatNamespace.Text = sNullToEmpty(dtrResults("pat_aa_namespace_id"))
			txtPatUniversalId.Text = sNullToEmpty(dtrResults("pat_aa_universal_id"))
			txtPatUniversalType.Text = sNullToEmpty(dtrResults("pat_aa_universal_type"))
			txtPatIdentifierType.Text = sNullToEmpty(dtrResults("pat_identifier_type"))

			txtOrdPlacerNumber.Text = sNullToEmpty(dtrResults("po_identifier"))
			txtOrdFillerNumber.Text = sNullToEmpty(dtrResults("fo_identifier"))
			txtOrdGroupNumber.Text = sNullToEmpty(dtrResults("pg_identifier"))
			' The observation and report timestamps go through sNullToEmpty rather than a date
			' format, so they appear as that helper's text conversion of the column value.
			txtOrdObsStart.Text = sNullToEmpty(dtrResults("observation_dt"))
			txtOrdObsEnd.Text = sNullToEmpty(dtrResults("observation_end_dt"))
			txtOrdReportDt.Text = sNullToEmpty(dtrResults("results_report_dt"))
			txtOrdRelevantInfo.Text = sNullToEmpty(dtrResults("clinical_info"))
			txtOrdResultStatus.Text = sNullToEmpty(dtrResults("result_status"))
			txtOrdSpecimenAction.Text = sNullToEmpty(dtrResults("specimen_act_code"))

			' po_identifier, fo_identifier and pg_identifier are each shown twice: in the summary
			' boxes above and in their own identifier groups below.
			txtOrdPoNumberIdent.Text = sNullToEmpty(dtrResults("po_identifier"))
			txtOrdPoNamespace.Text = sNullToEmpty(dtrResults("po_namespace_id"))
			txtOrdPoUniversalId.Text = sNullToEmpty(dtrResults("po_universal_id"))
			txtOrdPoUniversalType.Text = sNullToEmpty(dtrResults("po_universal_type"))

			txtOrdFoNumberIdent.Text = sNullToEmpty(dtrResults("fo_identifier"))
			txtOrdFoNamespace.Text = sNullToEmpty(dtrResults("fo_namespace_id"))
			txtOrdFoUniversalId.Text = sNullToEmpty(dtrResults("fo_universal_id"))
			txtOrdFoUniversalType.Text = sNullToEmpty(dtrResults("fo_universal_type"))

			txtOrdPgNumberIdent.Text = sNullToEmpty(dtrResults("pg_identifier"))
			txtOrdPgNamespace.Text = sNullToEmpty(dtrResults("pg_namespace_id"))
			txtOrdPgUniversalId.Text = sNullToEmpty(dtrResults("pg_universal_id"))
			txtOrdPgUniversalType.Text = sNullToEmpty(dtrResults("pg_universal_type"))

			txtPOIdentifier.Text = sNullToEmpty(dtrResults("org_identifier"))
			txtPOName.Text = sNullToEmpty(dtrResults("org_name"))
			txtPOAddress.Text = sNullToEmpty(dtrResults("org_street_addr"))
			txtPOCity.Text = sNullToEmpty(dtrResults("org_city"))
			txtPOState.Text = sNullToEmpty(dtrResults("org_state"))
			txtPOZip.Text = sNullToEmpty(dtrResults("org_zip"))
			txtPOCountry.Text = sNullToEmpty(dtrResults("org_country"))
			txtPOCounty.Text = sNullToEmpty(dtrResults("org_county_parish"))

			txtPONamespace.Text = sNullToEmpty(dtrResults("org_aa_namespace_id"))
			txtPOUniversalId.Text = sNullToEmpty(dtrResults("org_aa_universal_id"))
			txtPOUniversalType.Text = sNullToEmpty(dtrResults("org_aa_universal_type"))
			txtPOIndentifierType.Text = sNullToEmpty(dtrResults("org_type_code"))

			txtDirPrefix.Text = sNullToEmpty(dtrResults("org_dir_prefix"))
			txtDirFirstName.Text = sNullToEmpty(dtrResults("org_dir_given_name"))
			txtDirMiddle.Text = sNullToEmpty(dtrResults("org_dir_middle_name"))
			txtDirLastName.Text = sNullToEmpty(dtrResults("org_dir_surname"))
			txtDirSuffix.Text = sNullToEmpty(dtrResults("org_dir_suffix"))
			txtDirIdentifier.Text = sNullToEmpty(dtrResults("org_dir_id"))

			txtDirNamespace.Text = sNullToEmpty(dtrResults("org_dir_aa_namespace_id"))
			txtDirUniversalId.Text = sNullToEmpty(dtrResults("org_dir_aa_universal_id"))
			txtDirUniversalType.Text = sNullToEmpty(dtrResults("org_dir_aa_universal_type"))
			txtDirIdentifierType.Text = sNullToEmpty(dtrResults("org_dir_type_code"))

			txtOPPrefix.Text = sNullToEmpty(dtrResults("op_prefix"))
			txtOPFirstName.Text = sNullToEmpty(dtrResults("op_given_name"))
			txtOPMiddle.Text = sNullToEmpty(dtrResults("op_middle_name"))
			txtOPLastName.Text = sNullToEmpty(dtrResults("op_surname"))
			txtOPSuffix.Text = sNullToEmpty(dtrResults("op_suffix"))
			txtOPIdentifier.Text = sNullToEmpty(dtrResults("op_id_number"))

			txtOPNamespace.Text = sNullToEmpty(dtrResults("op_aa_namespace_id"))
			txtOPUniversalId.Text = sNullToEmpty(dtrResults("op_aa_universal_id"))
			txtOPUniversalType.Text = sNullToEmpty(dtrResults("op_aa_universal_type"))
			txtOPNameType.Text = sNullToEmpty(dtrResults("op_name_type"))
			txtOPIdentifierType.Text = sNullToEmpty(dtrResults("op_identifier_type"))
		End While

		' Closing the reader frees it before dtrResults is reused for the notes query on the same
		' connection.
		dtrResults.Close()

		' Notes are matched by observation id and result id only; the test id plays no part here.
		strSQL = "select comment from patient_lab_results_note WHERE lab_result_observ_id = " & _LabResultObservId.ToString & " and lab_result_id = " & _LabResultId.ToString
		dtrResults = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSQL)

		While dtrResults.Read
			' The first note is assigned directly, so there is no leading line break. Later notes
			' are appended on new lines, so notes "A" and "B" become "A", a line break, then "B".
			' The test looks at the box's current text, and the box is not cleared first. If it
			' already holds text, even the first note is appended after a line break.
			If txtComment.Text = "" Then
				txtComment.Text = sNullToEmpty(dtrResults("comment"))
			Else
				txtComment.Text &= (vbNewLine & sNullToEmpty(dtrResults("comment")))
			End If
		End While

		dtrResults.Close()

	End Sub

End Class
