Imports System.Data.SqlClient
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Namespace Melralin.Solutions.CWGlobals

    ''' <summary>
    ''' The SNOMED CT look-up dialog: lists the concepts of codes..concepts whose name holds every word
    ''' typed (or whose id is the number typed). After ShowDialog, SNOMEDCode and Description give the
    ''' concept picked, or 0 and "" when none was.
    ''' </summary>
    Public Class GetSnomed
        Inherits Form

        ''' <summary>
        ''' The constructor may fill this box before the form opens; Search always reads its current
        ''' text, not the constructor arguments.
        ''' </summary>
        Private txtSearch As New TextBox
        Private WithEvents pbSearch As New Button
        Private WithEvents lvConcepts As New ListView
        Private WithEvents pbSelect As New Button
        Private pbCancel As New Button
        ''' <summary>
        ''' _SNOMEDCode and _Description are set only in OnFormClosing, so the two properties read 0
        ''' and "" until the dialog has closed.
        ''' </summary>
        Private _SNOMEDCode As Long
        Private _Description As String = ""

        ''' <summary>category names the caller's use ("FAM" family history); searchText and condition (a concept id) start a search when given.</summary>
        Public Sub New(ByVal category As String, ByVal searchText As String, Optional ByVal condition As Long = 0)
            Text = "SNOMED Look-up"
            ClientSize = New Size(600, 420)
            StartPosition = FormStartPosition.CenterParent
            txtSearch.Name = "txtSearch"
            txtSearch.SetBounds(8, 10, 480, 24)
            pbSearch.Name = "pbSearch"
            pbSearch.Text = "Search"
            pbSearch.SetBounds(496, 8, 96, 27)
            lvConcepts.Name = "lvConcepts"
            lvConcepts.View = View.Details
            lvConcepts.FullRowSelect = True
            lvConcepts.MultiSelect = False
            lvConcepts.HideSelection = False
            lvConcepts.Columns.Add("SNOMED", 110)
            lvConcepts.Columns.Add("Description", 460)
            lvConcepts.SetBounds(8, 42, 584, 330)
            pbSelect.Name = "pbSelect"
            pbSelect.Text = "Select"
            ' Select carries DialogResult OK, so clicking it closes the modal dialog and
            ' OnFormClosing then copies out the selected row.
            pbSelect.DialogResult = DialogResult.OK
            pbSelect.SetBounds(392, 382, 96, 30)
            pbCancel.Name = "pbCancel"
            pbCancel.Text = "Cancel"
            pbCancel.DialogResult = DialogResult.Cancel
            pbCancel.SetBounds(496, 382, 96, 30)
            Controls.AddRange(New Control() {txtSearch, pbSearch, lvConcepts, pbSelect, pbCancel})
            ' Enter runs a search rather than choosing a row; Escape presses Cancel.
            AcceptButton = pbSearch
            CancelButton = pbCancel

            ' A positive condition id wins over searchText. The category argument is not read
            ' anywhere in this class.
            If condition > 0 Then
                txtSearch.Text = condition.ToString
            ElseIf searchText IsNot Nothing Then
                txtSearch.Text = searchText
            End If
            ' The first search runs before the form is shown, so the list is already filled when
            ' it opens; blank or whitespace-only text skips it.
            If txtSearch.Text.Trim <> "" Then Search()
        End Sub

        Public ReadOnly Property SNOMEDCode As Long
            Get
                Return _SNOMEDCode
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _Description
            End Get
        End Property

        Private Sub Search()
            ' Empty entries are dropped, so "  heart   failure " gives the two words "heart" and
            ' "failure".
            Dim words() As String = txtSearch.Text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim sql As String = "select top 500 CONCEPTID, FULLYSPECIFIEDNAME from codes..concepts where 1 = 1"
            Dim params As New List(Of SqlParameter)
            Dim id As Long
            ' A single word that parses as a Long is searched as an id: "12345" matches CONCEPTID
            ' = 12345 only. "heart 12345" is two words, so both must appear in the name.
            If words.Length = 1 AndAlso Long.TryParse(words(0), id) Then
                sql &= " and CONCEPTID = @id"
                params.Add(New SqlParameter("@id", id))
            Else
                ' Each word adds its own LIKE clause joined by AND, so every word must appear
                ' somewhere in the name, in any order. With no words, only 1 = 1 remains and the
                ' first 500 concepts by name come back.
                For i As Integer = 0 To words.Length - 1
                    sql &= " and FULLYSPECIFIEDNAME like @w" & i.ToString
                    ' Each word is wrapped in % for a contains match and sent as a parameter. A %
                    ' or _ typed by the user still acts as a LIKE wildcard.
                    params.Add(New SqlParameter("@w" & i.ToString, "%" & words(i) & "%"))
                Next
            End If
            sql &= " order by FULLYSPECIFIEDNAME"

            lvConcepts.Items.Clear()
            ' GetInt64 needs CONCEPTID to arrive as bigint; any other column type makes the read
            ' throw.
            Using dr As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql, params.ToArray)
                While dr.Read
                    lvConcepts.Items.Add(New ListViewItem(New String() {dr.GetInt64(0).ToString, dr.GetString(1)}))
                End While
            End Using
            ' Preselecting the first row lets Select work straight after a search, without a
            ' click.
            If lvConcepts.Items.Count > 0 Then lvConcepts.Items(0).Selected = True
        End Sub

        Private Sub pbSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSearch.Click
            Search()
        End Sub

        Private Sub lvConcepts_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvConcepts.DoubleClick
            ' Setting DialogResult closes the modal form by the same path as the Select button.
            DialogResult = DialogResult.OK
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            ' A code is returned only for OK with a row selected. Cancel, the close box, or OK on
            ' an empty list all reset the values to 0 and "".
            If DialogResult = DialogResult.OK AndAlso lvConcepts.SelectedItems.Count > 0 Then
                ' The first column was written from GetInt64 in Search, so CLng always parses it
                ' back.
                _SNOMEDCode = CLng(lvConcepts.SelectedItems(0).Text)
                _Description = lvConcepts.SelectedItems(0).SubItems(1).Text
            Else
                _SNOMEDCode = 0
                _Description = ""
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

End Namespace
