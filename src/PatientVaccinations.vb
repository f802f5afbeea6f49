' Lists one patient's vaccination records in a grid and opens an edit window for new or selected
' records. The constructor stores the patient id, and LoadComplete fills the grid from a join of
' vaccinations with vaccine codes. Each edit window's updateVaccinations event calls
' rePopulatevaccinations, which clears the data rows and queries again.
Imports System.Data.Odbc
Imports System.Data.SqlClient

Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper

Public Class PatientVaccinations

    Private patient_id As Integer


    Sub New(ByVal p_id As Integer)
        MyBase.New()
        InitializeComponent()
        patient_id = p_id
    End Sub


    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        PopulateVaccinations()

    End Function


    Public Sub PopulateVaccinations()

        Dim vaccinationRow As C1.Win.C1FlexGrid.Row
        ' The inner join with vaccine_codes drops any vaccination whose vaccine_id has no matching
        ' code row, and the patient id goes in as a parameter rather than as query text.
        Dim vaccinationsQuery As String = "SELECT pV.vaccination_id, pV.start_dt, pV.vaccination_lot, pV.injection_amount, pV.injection_units, pV.injection_route, pV.injection_site, v.short_description, pV.historical_record, pv.completion_status FROM patient_vaccinations pV, vaccine_codes v WHERE pV.patient_id = @patient_id AND pV.vaccine_id = v.vaccine_id"
        Dim vaccinationsReader As SqlDataReader = dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, vaccinationsQuery, New SqlParameter("@patient_id", patient_id))

        While vaccinationsReader.Read()
            vaccinationRow = fgVaccinations.Rows.Add()
            ' Column 0 holds vaccination_id, which pbEdit_Click reads back to open that record.
            vaccinationRow.Item(0) = vaccinationsReader("vaccination_id")
            vaccinationRow.Item(1) = vaccinationsReader("start_dt")
            vaccinationRow.Item(2) = vaccinationsReader("short_description")
            vaccinationRow.Item(3) = vaccinationsReader("injection_amount")
            vaccinationRow.Item(4) = vaccinationsReader("injection_units")
            vaccinationRow.Item(5) = vaccinationsReader("injection_route")
            vaccinationRow.Item(6) = vaccinationsReader("injection_site")
            ' These two cells are set by column name, so the grid must define columns named
            ' historical_record and status.
            vaccinationRow.Item("historical_record") = vaccinationsReader("historical_record")
            vaccinationRow.Item("status") = swglobals.sNullToEmpty(vaccinationsReader("completion_status"))
        End While
        vaccinationsReader.Close()

        fgVaccinations.Styles.Normal.WordWrap = True
        fgVaccinations.AutoSizeRows()

    End Sub

    Public Sub rePopulatevaccinations()

        ' Row 0 is the header, so with 4 rows this removes rows 1 to 3 before reloading.
        fgVaccinations.Rows.RemoveRange(1, fgVaccinations.Rows.Count - 1)
        PopulateVaccinations()
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        ' An id of 0 opens the window for a new vaccination rather than an existing one.
        Dim newVaccination As PatientVaccinationsEdit = New PatientVaccinationsEdit(patient_id, 0)
        swglobals.CenterWindowInTab(newVaccination)
        newVaccination.Show()
        AddHandler newVaccination.updateVaccinations, AddressOf Me.rePopulatevaccinations
    End Sub

    Private Sub pbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEdit.Click
        ' A selection at row 0 or below (the header or nothing selected) opens no window.
        If (fgVaccinations.RowSel > 0) Then
            Dim editVaccination As PatientVaccinationsEdit = New PatientVaccinationsEdit(patient_id, CInt(fgVaccinations(fgVaccinations.RowSel, 0)))
            swglobals.CenterWindowInTab(editVaccination)
            editVaccination.Show()
            AddHandler editVaccination.updateVaccinations, AddressOf Me.rePopulatevaccinations
        End If
    End Sub

End Class
