' Builds the add/edit vaccination form for a patient. The constructor stores the patient and
' vaccination IDs, picks the caption, fills each combo box, and resets the publication grid before
' loading it. CheckIfMistake recolors the labels on the first two tabs according to the completion
' status. GetProviderAndEmployee reads the current employee and provider names using the shared
' global connection and IDs. Dispose releases the designer component container before the base
' form cleans up.
Imports melralin.solutions.swdbhelper

Partial Public Class PatientVaccinationsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    Public Sub New(ByVal patientID As Integer, ByVal vaccinationID As Integer)
        MyBase.New()

        '-- this call is required by the windows form designer.
        InitializeComponent()
        'add any initialization after the InitializeComponent() call.
        Me.txtPatientID.Text = patientID.ToString
        Me.txtVaccinationID.Text = vaccinationID.ToString


        ' A vaccination ID of 0 means there is no existing record, so the form opens in add mode.
        ' Any other value, including a negative one, is treated as an edit.
        If vaccinationID = 0 Then
            Me.Text = "Add New Vaccination"
        Else
            Me.Text = "Edit Existing Vaccination"
        End If

        ' The combo boxes are filled only after InitializeComponent has created them.
        Me.cmbOffice.LoadComboBox()
        Me.cmbVaccinations.LoadComboBox()
        Me.cmbStatus.LoadComboBox()
        Me.cmbCdcObservationIdentifier.LoadComboBox()
        Me.cmbRoute.LoadComboBox()
        Me.cmbSite.LoadComboBox()
        Me.cmbFinancialClass.LoadComboBox()
        Me.cmbImmunizationInfoSource.LoadComboBox()
        Me.cmbPublicityCode.LoadComboBox()
        Me.cmbDocument.LoadComboBox()
        Me.cmbOrderingPv.LoadComboBox()
        Me.cmbAdministeringPv.LoadComboBox()
        Me.cmbRefuse.LoadComboBox()
        Me.cmbCompletionStatus.LoadComboBox()

        ' Trims the grid to a single row so GetPublications starts from an empty list rather than
        ' adding to rows left from before.
        Me.fgPublicationPresented.Rows.Count = 1
        Me.GetPublications()


    End Sub

#Region "Enumerations / Variables"
    Private enableSelectedIndexChange As Boolean = False
    Private markedText As String = ""
    Private markedLabel As String = ""
#End Region

    Private Sub CheckIfMistake()
        Me.TabControl1.TabIndex = 1
        Dim enableMistakeHighlight As Boolean = False

        ' The comparison is exact and case-sensitive, so only the text "Mistake" turns the labels
        ' red.
        If Me.cmbCompletionStatus.Text = "Mistake" Then
            enableMistakeHighlight = True
        End If
        ' Only labels placed directly on a tab page are recolored. Labels inside nested panels or
        ' group boxes keep their color.
        For Each obj As Object In Me.TabControl1.TabPages(0).Controls
            If TypeOf obj Is Label Then
                If enableMistakeHighlight Then
                    CType(obj, Label).ForeColor = Color.Red
                Else
                    CType(obj, Label).ForeColor = Color.Black
                End If

            End If

        Next

        For Each obj As Object In Me.TabControl1.TabPages(1).Controls
            If TypeOf obj Is Label Then
                If enableMistakeHighlight Then
                    CType(obj, Label).ForeColor = Color.Red
                Else
                    CType(obj, Label).ForeColor = Color.Black
                End If

            End If

        Next

        Me.TabControl1.TabIndex = 0

    End Sub
    Private Sub GetProviderAndEmployee()
        Dim sSQLString As String
        Dim mdr As SqlClient.SqlDataReader


        ' The two tables are listed without a join condition, so each matching employee is paired
        ' with each matching provider.
        sSQLString = "SELECT e.first_name fn, e.last_name ln, p.first_name, p.last_name " & _
                     "FROM Employees e, providers p " & _
                     "WHERE employee_id = " & globals.swglobals.gnEmployeeId.ToString & _
                      " AND provider_id = " & globals.swglobals.gnCurrentProviderId.ToString
        mdr = dbHelper.ExecuteReader(globals.swglobals.gDBConnection1, CommandType.Text, sSQLString)


        'just populate the last/first name fields and not the combo
        While mdr.Read()
            Me.txtEmployee.Text = globals.swglobals.sNullToEmpty(mdr.Item("fn")) & "^" & globals.swglobals.sNullToEmpty(mdr.Item("ln"))
            Me.txtEmployee.Text = globals.swglobals.sNullToEmpty(mdr.Item("first_name")) & "^" & globals.swglobals.sNullToEmpty(mdr.Item("last_name"))
        End While

        ' Closing the reader frees the shared connection so it can run later commands.
        mdr.Close()

    End Sub

#Region " Windows Form Designer generated code "

    'form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'required by the windows form designer

#End Region


End Class
