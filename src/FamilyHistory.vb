' Shows the current patient's family history in a grid and opens an editor for it. Populate clears
' the grid, reads the patient's records, and looks up the relationship and condition names from
' the concept table. The Manage button opens the editor and subscribes Populate to its Populate
' event, so the grid reloads whenever the editor raises it.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports Melralin.Solutions.globals.swglobals

Public Class FamilyHistory
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        Call Populate()

    End Function

    Private Sub Populate()
        ' Keeps row 0, the header, and removes every data row. With 6 rows, 5 are removed.
        fgFamilyHistory.Rows.RemoveRange(1, fgFamilyHistory.Rows.Count - 1)

        Dim sql As String = "select a.family_history_id, a.snomed_ct_id, a.family_member_code, a.create_dt, b.FULLYSPECIFIEDNAME rel, c.FULLYSPECIFIEDNAME descp"
        sql &= " from patient_family_history a, codes..concepts b, codes..concepts c "
        sql &= " where a.patient_id = " & gnCurrentPatientId.ToString
        sql &= " and a.snomed_ct_id = c.conceptid "
        sql &= " and b.CONCEPTID = a.family_member_code "
        ' Sorts on the fourth selected column, create_dt, in ascending order.
        sql &= " order by 4"

        Dim r As Row
        Dim dr As SqlDataReader = ExecuteReader(gDBConnection1, CommandType.Text, sql)
        While dr.Read
            r = fgFamilyHistory.Rows.Add
            r.Item(0) = intNullToEmpty(dr("family_history_id"))
            r.Item(1) = sNullToEmpty(dr("rel"))
            r.Item(2) = sNullToEmpty(dr("descp"))
            r.Item(3) = bigintNullToEmpty(dr("snomed_ct_id")).ToString
        End While
        dr.Close()

    End Sub

    Private Sub pbManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManage.Click
        Dim fhe As New FamilyHistoryEdit
        ' Ties the editor's Populate event to this grid's reload.
        AddHandler fhe.Populate, AddressOf Populate
        Call CenterWindowInTab(fhe)
        Call fhe.Show()
    End Sub
End Class
