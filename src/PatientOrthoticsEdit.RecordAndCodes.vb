' Edits one orthotic record for a patient and the diagnosis codes linked to it. On load, the
' category combo fills first, then the available-codes grid is filled from active diagnostic
' codes, and for an existing record the selected-codes grid is filled from its stored links.
' Clicking column 1 in the available grid copies that row into the selected grid unless its code
' is already there; clicking column 1 in the selected grid removes the row. On save, SaveBegin
' replaces all stored links with the rows now selected, and SaveComplete raises Populate. Both
' grids keep row 0 as a header and hold diagnostic_id in column 0, code in column 2 and
' description in column 3.
Option Strict Off
Option Explicit On 

Imports C1.Win.C1FlexGrid
Imports melralin.solutions.swdbhelper.dbHelper
Imports melralin.solutions.globals.swglobals
Imports System.Data.SqlClient
Partial Public Class PatientOrthoticsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave
    Public Delegate Sub PopulateEventHandler()

#Region "Overrides"
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        cmbCategories.SelectedValue = "-1"
        LoadCategories()
        ' LoadCategories can already have loaded this grid by selecting a default category, which
        ' fires cmbCategories_SelectedIndexChanged; this call also covers the case with no
        ' default.
        PopulateAvailableCodes()
        If Not bnew Then
            PopulateSelectedCodes()
        End If
        ' Prognosis is stored as plain text, so the combo is matched by Text; a null value clears
        ' the selection instead.
        If Not Me.BindingContext(myDataset, ZTableName).Current("prognosis") Is DBNull.Value Then
            cmbPrognosisType.Text = Me.BindingContext(myDataset, ZTableName).Current("prognosis")
        Else
            cmbPrognosisType.SelectedValue = -1
        End If
        dtpVisitDate.bInitializing = False
        dtpVisitDate.bStayFalse = False
        dtpVisitDate.Checked = True
        dtpDispensingDt.bInitializing = False
        dtpDispensingDt.bStayFalse = False
        dtpDispensingDt.Checked = True

        ' A new record starts with both the visit and dispensing dates set to today.
        If Me.bNew Then
            dtpVisitDate.Value = Today()
            dtpDispensingDt.Value = Today()
        End If
        bLoadComplete = True
    End Function
    Public Overrides Function ValidateForm() As Boolean
        ' Returns True in every case; a missing Type, Provider or Description is only recorded
        ' through AddErrorMessage.
        If cmbOrthoticType.Text = Nothing Then
            Me.AddErrorMessage("Please enter a value for the Type field.")
        End If
        If cmbProvider.Text = Nothing Then
            Me.AddErrorMessage("Please enter a value for the Provider field.")
        End If
        If txtDescription.Text = Nothing Then
            Me.AddErrorMessage("Please enter a value for the Description field.")
        End If
        Return True
    End Function

    Public Overrides Function GetNewKey() As Boolean
        ' The new key is also shown in txtOrthoticId because SaveBegin and PopulateSelectedCodes
        ' read the orthotic id from that text box.
        Me.BindingContext(myDataset, ZTableName).Current("orthotic_id") = GetKey("patient_orthotics", "orthotic_id")
        txtOrthoticId.Text = Me.BindingContext(myDataset, ZTableName).Current("orthotic_id")
        Return True
    End Function
    Public Overrides Function SaveBegin() As Boolean
        Dim dr As Row
        Dim iSeq As Integer
        Dim sSql As String
        'delete and rebuild the diagnosis details
        sSql = "delete from patient_orthotics_diagnosis where patient_id = " & CLng(txtPatientID.Text).ToString _
        & " and orthotic_id = " & CLng(txtOrthoticId.Text).ToString
        ' Delete-then-insert means codes removed from the grid also disappear from the database,
        ' and a new record simply has nothing to delete.
        ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)

        For Each dr In fgSelectedCodes.Rows
            ' iSeq 0 is the header row, so it is skipped and the first code gets sequence 1. For
            ' example, a header plus two codes inserts sequence_no 1 and 2 in grid order.
            If iSeq > 0 Then
                sSql = "insert into patient_orthotics_diagnosis (patient_id, orthotic_id" _
                  & ", diagnostic_id, sequence_no, row_version, create_dt) values (" _
                  & CLng(txtPatientID.Text).ToString & "," & CLng(txtOrthoticId.Text).ToString & "," _
                  & dr.Item(0).ToString & "," & iSeq.ToString & ",1,dbo.offsetdate(" & gTimeOffset.ToString & "))"
                ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)
            End If
            iSeq += 1
        Next
        ' An empty prognosis combo is saved as DBNull rather than an empty string.
        If cmbPrognosisType.Text <> "" Then
            Me.BindingContext(myDataset, ZTableName).Current("prognosis") = cmbPrognosisType.Text
        Else
            Me.BindingContext(myDataset, ZTableName).Current("prognosis") = DBNull.Value
        End If
        Return True
    End Function
    Public Overrides Function SaveComplete() As Boolean
        RaiseEvent Populate()
    End Function
#End Region

#Region "Codes Tab"
    Private Sub PopulateAvailableCodes()
        Dim dr As Row
        Dim sSql As String = ""
        Dim iRow As Integer = 1
        Dim sDiagFrom = " from diagnostic_codes a "
        Dim sDiagWhere = " where a.status = 'Active' "
        Dim sDiagDesc As String = ""
        Dim sDiagWarning As String = ""
        Dim rsDiag As SqlDataReader
        Dim iDiagId As Integer
        ' Removing from index 1 keeps the header row.
        fgAvailableCodes.Rows.RemoveRange(1, fgAvailableCodes.Rows.Count - 1)
        sDiagDesc = "select a.diagnostic_id, a.code, a.code code_decimal,  a.description, a.category "
        'check if a facet  or general diagnosis category has been selected
        If cmbCategories.Text <> "" Then
            sDiagFrom = sDiagFrom & ", categories_mapping b "
            sDiagWhere = sDiagWhere & "and b.mapped_id = a.diagnostic_id" _
            & " and b.cat_type = 'Diagnosis' and b.category_id = " & CategoryId(cmbCategories.SelectedIndex).ToString()
        End If
        ' When gPMPVersion is false, only ICD-10 codes are listed.
        If Not gPMPVersion Then
            sDiagWhere = sDiagWhere & " and a.is_icd10 = 'Y'"
        End If
        sSql = sDiagDesc & sDiagFrom & sDiagWhere
        If cmbCategories.Text <> "" Then
            ' A filtered list follows the mapping's sequence_no. An unfiltered list sorts by the
            ' third select column, which is the code.
            sSql = sSql & " order by sequence_no"
        Else
            sSql = sSql & " order by 3"
        End If
        ' Suspending redraw and auto-resize avoids repainting the grid once for every added row.
        fgAvailableCodes.AutoResize = False
        fgAvailableCodes.BeginUpdate()
        rsDiag = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While rsDiag.Read
            dr = fgAvailableCodes.Rows.Add
            iDiagId = intNullToEmpty(rsDiag.Item("diagnostic_id"))
            ' Column 1 is left empty because it serves as the clickable add column.
            dr.Item(0) = iDiagId.ToString
            dr.Item(2) = sNullToEmpty(rsDiag.Item("code"))
            dr.Item(3) = sNullToEmpty(rsDiag.Item("description"))
        Loop
        rsDiag.Close()
        fgAvailableCodes.EndUpdate()
    End Sub
    Public Sub PopulateSelectedCodes()
        Dim dr As Row
        Dim sSql As String
        Dim rsCodes As SqlDataReader
        fgSelectedCodes.Rows.RemoveRange(1, fgSelectedCodes.Rows.Count - 1)
        ' The patient comes from gnCurrentPatientId here, while SaveBegin uses txtPatientID, so
        ' both must hold the same patient. Rows are ordered by code.
        sSql = "select a.diagnostic_id, b.code, code code_decimal,  b.description, b.category from patient_orthotics_diagnosis a,diagnostic_codes b " _
        & " where patient_id = " & gnCurrentPatientId.ToString _
        & " and orthotic_id = " & CLng(txtOrthoticId.Text).ToString _
        & " and a.diagnostic_id = b.diagnostic_id order by 2"
        rsCodes = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        While rsCodes.Read
            dr = fgSelectedCodes.Rows.Add
            dr.Item(0) = intNullToEmpty(rsCodes.Item("diagnostic_id")).ToString
            dr.Item(2) = sNullToEmpty(rsCodes.Item("code"))
            dr.Item(3) = sNullToEmpty(rsCodes.Item("description"))
        End While
        rsCodes.Close()
    End Sub
    Private Sub LoadCategories()
        Dim rsCategories As SqlDataReader
        Dim sSql As String
        Dim I, iBookMark As Integer
        ' -1 means no row matched gDefaultDiagnosisCategoryId.
        iBookMark = -1
        sSql = "select category_id, description from categories where cat_type = 'Diagnosis' order by sequence_no"
        rsCategories = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        While rsCategories.Read
            Me.CategoryId.Add(rsCategories.Item(0))
            cmbCategories.Items.Add(sNullToEmpty(rsCategories.Item(1)))
            'if a default category for the group is set in system settings then set the category to that value
            'BookMark is the row item that contains the default category 
            If gDefaultDiagnosisCategoryId > 0 Then
                If gDefaultDiagnosisCategoryId = intNullToEmpty(rsCategories.Item(0)) Then
                    iBookMark = I
                End If
            End If
            I += 1
        End While
        rsCategories.Close()
        ' The blank item goes last so it does not shift the indexes shared with CategoryId, and
        ' choosing it removes the category filter.
        cmbCategories.Items.Add("")
        ' Setting SelectedIndex fires SelectedIndexChanged, which reloads the available codes.
        If iBookMark <> -1 Then cmbCategories.SelectedIndex = iBookMark
    End Sub
#End Region

#Region "Codes Tab"
    Private Sub cmbCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategories.SelectedIndexChanged
        PopulateAvailableCodes()
    End Sub
    Private Sub fgAvailableCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgAvailableCodes.Click
        Dim dr As Row
        ' MouseRow is 0 on the header and negative outside any row, and both cases are ignored.
        If fgAvailableCodes.MouseRow <= 0 Then
            Exit Sub
        End If
        If fgAvailableCodes.MouseCol = 1 Then
            ' Duplicates are detected by the code text in column 2, not by diagnostic_id.
            If NotAlreadySelected(fgAvailableCodes(fgAvailableCodes.MouseRow, 2).ToString) Then
                dr = fgSelectedCodes.Rows.Add
                dr.Item(0) = fgAvailableCodes(fgAvailableCodes.MouseRow, 0)
                dr.Item(2) = fgAvailableCodes(fgAvailableCodes.MouseRow, 2)
                dr.Item(3) = fgAvailableCodes(fgAvailableCodes.MouseRow, 3)
            End If
        End If
    End Sub
    Private Sub fgSelectedCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSelectedCodes.Click
        If fgSelectedCodes.MouseRow <= 0 Then
            Exit Sub
        End If
        If fgSelectedCodes.MouseCol = 1 Then
            ' Removal only changes the grid; the database changes when SaveBegin rebuilds the
            ' links.
            fgSelectedCodes.Rows.Remove(fgSelectedCodes.MouseRow)
        End If
    End Sub
    Private Function NotAlreadySelected(ByVal DiagCode As String) As Boolean
        Dim iLineCount As Integer
        Dim xRow As Row
        For Each xRow In fgSelectedCodes.Rows
            ' Row 0 is the header, so comparison starts at the first data row.
            If iLineCount > 0 Then
                If xRow.Item(2).ToString = DiagCode Then
                    Return False
                End If
            End If
            iLineCount += 1
        Next
        Return True
    End Function
#End Region
End Class
