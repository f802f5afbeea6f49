Imports C1.Win.C1FlexGrid
Imports Melralin.Solutions.swWindowControls
Imports Melralin.Solutions.SwDBHelper
Imports Melralin.Solutions.Globals
Imports System.Data.SqlClient

Partial Public Class PatientOrdersEdit
    Inherits swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Holds one field change (column name plus old and new text), so that PerformAudits can write
    ''' it to the audit log.
    ''' </summary>
    Private Structure StructAudits
        Public OriginalValue As String
        Public CurrentValue As String
        Public Column As String
    End Structure

    ''' <summary>
    ''' Raised by SaveComplete after the detail rows are rewritten, so that listeners can refresh
    ''' their own views.
    ''' </summary>
    Public Event Populate()
    ''' <summary>
    ''' A list of StructAudits entries that PerformAudits reads in order after the detail rows are
    ''' saved.
    ''' </summary>
    Private OrderAudit As New ArrayList
    ''' <summary>
    ''' Pipe-separated indication descriptions for the current order type, built by PopulateOrders
    ''' and used as the grid's drop-down list for column 4.
    ''' </summary>
    Private Indications As String
    ''' <summary>
    ''' Pipe-separated option descriptions for the current order type, used as the drop-down list
    ''' for column 3.
    ''' </summary>
    Private OptionDescription As String

    ''' <summary>
    ''' An order id of 0 means a new order. The patient always comes from the global current
    ''' patient, and the order id is stored in txtPatientOrderId, which later detail queries read.
    ''' </summary>
    Public Sub New(ByVal pnPatientOrderId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        cmbProvider.LoadComboBox()
        cmbOffice.LoadComboBox()
        cmbStatus.LoadComboBox()

        ' Only the caption depends on the id; whether the record is new is decided by the base
        ' form's bnew flag.
        If pnPatientOrderId = 0 Then
            Me.Text = "Add New Order"
        Else
            Me.Text = "Edit Existing Order "
        End If

        txtPatientId.Text = gnCurrentPatientId.ToString
        txtPatientOrderId.Text = pnPatientOrderId.ToString

    End Sub

#Region "Overridden Functions"

    ''' <summary>
    ''' For an existing order, this restores the checked grid rows and makes sure the bound provider
    ''' can be shown in the provider combo.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Dim sSql As String
        Dim dbDataReader As SqlDataReader

        dtpTestDate.bInitializing = False
        dtpTestDate.bStayFalse = False
        dtpTestDate.Checked = True

        If Not bnew Then
            PopulateSelectedOrders()
            ' When the bound provider id differs from the combo's selection (for example, id 42 is
            ' not among the loaded items), the provider's name is looked up and added as an item
            ' so that 42 can be selected.
            If Not BindingContext(myDataset, ZTableName).Current(cmbProvider.ZColumnName) Is DBNull.Value Then
                If cmbProvider.SelectedValue <> BindingContext(myDataset, ZTableName).Current(cmbProvider.ZColumnName) Then
                    sSql = "select last_name + ', ' + first_name name from providers where provider_id = " & CStr(BindingContext(myDataset, ZTableName).Current(cmbProvider.ZColumnName))
                    dbDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)
                    If dbDataReader.Read Then
                        cmbProvider.AddItem(CInt(BindingContext(myDataset, ZTableName).Current(cmbProvider.ZColumnName)), CStr(dbDataReader.Item("name")))
                        cmbProvider.SelectedValue = CInt(BindingContext(myDataset, ZTableName).Current(cmbProvider.ZColumnName))
                    End If
                    dbDataReader.Close()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Takes the next patient_order_id from GetKey and copies it to txtPatientOrderId, because
    ''' UpdateOrderDetails builds its SQL from that text box.
    ''' </summary>
    Public Overrides Function GetNewKey() As Boolean
        BindingContext(myDataset, ZTableName).Current("patient_order_id") = GetKey(ZTableName, "patient_order_id")
        txtPatientOrderId.Text = BindingContext(myDataset, ZTableName).Current("patient_order_id").ToString
        Return True
    End Function

    ''' <summary>
    ''' Runs after the header record is saved, so the order id already exists when its detail rows
    ''' are written.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        UpdateOrderDetails()
        RaiseEvent Populate()
    End Function

    ''' <summary>
    ''' Each failed check adds a message through AddErrorMessage instead of returning early, so the
    ''' user sees every problem at once.
    ''' </summary>
    Public Overrides Function ValidateForm() As Boolean
        Dim iRow As Integer
        Dim oRow As Row
        Dim bOrder As Boolean = False

        If Not rbLab.Checked And Not rbMRI.Checked And Not rbXRay.Checked And Not rbProcedure.Checked Then AddErrorMessage("Please select a Type (XRay, MRI, Lab).")
        If cmbOffice.Text = "" Then AddErrorMessage("Please select an office.")
        If cmbProvider.Text = "" Then AddErrorMessage("Please select a provider.")

        ' Row 0 is the grid's header row and is skipped. Column 1 is the selection checkbox, and a
        ' single checked row is enough.
        For Each oRow In fgOrders.Rows
            If iRow > 0 Then
                If oRow(1) = True Then bOrder = True
            End If
            iRow += 1
        Next
        If Not bOrder Then AddErrorMessage("Please select one or more orders.")

        Return True
    End Function

#End Region

#Region "Local Functions"

    ''' <summary>
    ''' One handler serves all four type buttons. CheckedChanged fires on both the button being
    ''' cleared and the one being set, and each call rebuilds the grid.
    ''' </summary>
    Private Sub rbXRay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbXRay.CheckedChanged, rbMRI.CheckedChanged, rbLab.CheckedChanged, rbProcedure.CheckedChanged
        PopulateOrders()
    End Sub

    ''' <summary>
    ''' Fills the grid with the orders for the chosen type plus those marked 'All'. Grid columns
    ''' are: 0 order id, 1 selected, 2 description, 3 option, 4 indication.
    ''' </summary>
    Private Sub PopulateOrders()
        Dim dtr As SqlDataReader
        Dim oRow As Row
        Dim sOrderType, sSql As String
        Dim cRow As Color

        If rbLab.Checked Then
            sOrderType = "Lab"
        ElseIf rbMRI.Checked Then
            sOrderType = "MRI"
        ElseIf rbXRay.Checked Then
            sOrderType = "XRay"
        ElseIf rbProcedure.Checked Then
            sOrderType = "Procedure"
        Else
            MessageBox.Show("Please select and order type")
            Exit Sub
        End If

        ' Clears every data row but keeps header row 0, so any checks and edits made earlier are
        ' lost.
        fgOrders.Rows.RemoveRange(1, fgOrders.Rows.Count - 1)

        fgOrders.Styles.EmptyArea.BackColor = Color.White
        fgOrders.Styles.Alternate.BackColor = Color.WhiteSmoke
        fgOrders.Styles.Alternate.BackColor = Color.WhiteSmoke

        ' Results are ordered by description, and the id goes to column 0 because
        ' PopulateSelectedOrders and UpdateOrderDetails match on that column.
        sSql = "select order_id, description from orders " & _
                " where order_type = '" & sOrderType & "' or order_type = 'All' order by description "
        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While dtr.Read
            oRow = fgOrders.Rows.Add
            oRow(0) = intNullToEmpty(dtr.Item("order_id"))
            oRow(2) = sNullToEmpty(dtr.Item("description"))
        Loop
        dtr.Close()

        ' Each description is prefixed with "|", so the descriptions A and B become "|A|B".
        OptionDescription = ""
        sSql = "select order_option_id, description from order_options " & _
                " where order_type = '" & sOrderType & "' or order_type = 'All' order by description "
        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While dtr.Read
            OptionDescription = OptionDescription & "|" & sNullToEmpty(dtr.Item("description"))
        Loop
        dtr.Close()

        Indications = ""
        sSql = "select order_indication_id, description from order_indications " & _
                " where order_type = '" & sOrderType & "' or order_type = 'All' order by description "
        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While dtr.Read
            Indications = Indications & "|" & sNullToEmpty(dtr.Item("description"))
        Loop
        dtr.Close()

    End Sub

    ''' <summary>
    ''' Replaces the order's detail rows. It deletes them all first, then inserts one row for each
    ''' checked grid row, so unchecked orders disappear from the database.
    ''' </summary>
    Private Sub UpdateOrderDetails()
        Dim oRow As Row
        Dim iRow As Integer
        Dim sSql, sInd, sDesc As String

        Try

            ' Patient id and order id together scope the delete to this order only.
            sSql = "delete from patient_orders_detail" & _
                   " where patient_id = " & gnCurrentPatientId.ToString & " and patient_order_id = " & txtPatientOrderId.Text

            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)

            For Each oRow In fgOrders.Rows
                If iRow > 0 Then
                    If oRow(1) = True Then
                        ' Single quotes are doubled so the text fits inside a SQL string literal.
                        ' For example, O'Neil becomes O''Neil.
                        sDesc = Replace(CStr(oRow(4)), "'", "''")
                        sInd = Replace(CStr(oRow(3)), "'", "''")

                        ' Grid column 4 goes into indication and column 3 into option_description,
                        ' which mirrors how PopulateSelectedOrders reads them back. Each new row
                        ' gets row_version 1 and a create_dt from dbo.offsetdate with the global
                        ' time offset.
                        sSql = "insert into patient_orders_detail (patient_id, patient_order_id, order_id, indication, option_description, row_version, create_dt) values (" & _
                               gnCurrentPatientId.ToString & "," & txtPatientOrderId.Text & ", " & CStr(oRow(0)) & ", '" & sDesc & "','" & sInd & "' ,1, dbo.offsetdate(" + gTimeOffset.ToString + "))"
                        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)

                    End If
                End If
                iRow += 1
            Next

            ' This is reached only if the delete and every insert succeed; any exception skips the
            ' audits and goes to GlobalErrorHandler.
            PerformAudits()

        Catch ex As Exception
            GlobalErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks and fills the grid rows whose order id matches a saved detail row. Saved orders with
    ''' no matching grid row are ignored.
    ''' </summary>
    Private Sub PopulateSelectedOrders()
        Dim dtr As SqlDataReader
        Dim oRow As Row
        Dim iRow As Integer
        Dim sSql As String

        sSql = "select order_id, indication, option_description from patient_orders_detail " & _
               " where patient_id = " & gnCurrentPatientId.ToString & " and patient_order_id = " & txtPatientOrderId.Text

        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        ' For each detail record, every grid row is scanned. Several rows with the same order id
        ' would all be updated.
        Do While dtr.Read
            iRow = 0
            For Each oRow In fgOrders.Rows
                If iRow > 0 Then
                    If oRow(0) = intNullToEmpty(dtr.Item(0)) Then
                        oRow(1) = True
                        ' option_description (field 2) goes to column 3 and indication (field 1)
                        ' goes to column 4, which matches the drop-down lists set in BeforeEdit.
                        oRow(3) = sNullToEmpty(dtr.Item(2))
                        oRow(4) = sNullToEmpty(dtr.Item(1))
                    End If
                End If
                iRow += 1
            Next
        Loop

        dtr.Close()

    End Sub

    ''' <summary>
    ''' Each entry is logged against the current patient, case and visit, with table name "visits"
    ''' and action code "M".
    ''' </summary>
    Private Sub PerformAudits()
        Dim sAudit As StructAudits
        Dim i As Integer

        'Perform Audits 
        Do While i < OrderAudit.Count
            sAudit = OrderAudit.Item(i)
            AuditInsert(ZScreenId, gnCurrentPatientId, gnCurrentCaseId, gnCurrentVisitId, sAudit.OriginalValue, sAudit.CurrentValue, "visits", sAudit.Column, "M")
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Changes the drop-down list for each column just before editing starts. Any column other than
    ''' 3 or 4 has no list.
    ''' </summary>
    Private Sub fgOrders_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgOrders.BeforeEdit
        If e.Col = 3 Then
            fgOrders.ComboList = OptionDescription
        ElseIf e.Col = 4 Then
            fgOrders.ComboList = Indications
        Else
            fgOrders.ComboList = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Appends the diagnoses from the patient's most recent visit that has any diagnosis to
    ''' txtNotes.
    ''' </summary>
    Private Sub pbGetDiagnosis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGetDiagnosis.Click
        Dim dtr As SqlDataReader
        Dim sSql, sData As String
        Dim iVisit As Integer
        sData = ""

        ' Joining to phys_exam_diagnosis keeps only visits that have a diagnosis. Ordering by
        ' visit_date descending puts the newest first.
        sSql = "select a.visit_id, a.visit_date from visits a, phys_exam_diagnosis b "
        sSql = sSql & " where a.visit_id = b.visit_id and "
        sSql = sSql & " a.patient_id = " & txtPatientId.Text

        sSql = sSql & " order by 2 desc "

        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        ' Only the first row is read, which is the latest visit. If there are no rows, iVisit
        ' stays 0.
        If dtr.Read Then
            iVisit = intNullToEmpty(dtr.Item("visit_id"))
        End If

        dtr.Close()

        ' An id of 0, whether there were no rows or a null id, stops with a message.
        If iVisit = 0 Then
            MessageBox.Show("No diagnosis found for this patient", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        sSql = "select b.code, b.description, a.sequence_no from phys_exam_diagnosis a, diagnostic_codes b "
        sSql = sSql & " where a.diagnostic_id = b.diagnostic_id and "
        sSql = sSql & " a.visit_id = " & iVisit.ToString
        sSql = sSql & " order by a.sequence_no"
        dtr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        ' Writes a "DIAGNOSIS:" heading once, then one "code - description" line per diagnosis in
        ' sequence_no order.
        Do While dtr.Read
            If sData = "" Then
                sData = "DIAGNOSIS:" & vbNewLine & sNullToEmpty(dtr.Item("code")) & " - " & sNullToEmpty(dtr.Item("description"))
            Else
                sData = sData + vbNewLine + sNullToEmpty(dtr.Item("code")) + " - " + sNullToEmpty(dtr.Item("description"))
            End If

        Loop
        dtr.Close()

        ' The text is added directly after the existing notes with no separator. If the visit has
        ' no coded rows, sData is empty and the notes stay unchanged.
        txtNotes.Text = txtNotes.Text & sData

    End Sub

#End Region

End Class
