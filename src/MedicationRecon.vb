Option Strict Off
Option Explicit On

Imports melralin.solutions.swdbhelper.dbHelper
Imports melralin.solutions.globals.swglobals
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.Xml

Public Class MedicationRecon
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

#Region "Declaration"

    'Write-First Events!
    Public Event RepopulateMeds()

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        PopulateMeds()
        bManualSave = True
    End Sub

#End Region

#Region "Table Control Required Functions & Overrides"

    ''' <summary>
    ''' Sets the table name that SaveComplete later passes to GetKey, so this has to run before any
    ''' save.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        ZTableName = "patient_medications"

    End Function

    ''' <summary>
    ''' Writes each external row of the active grid to patient_medications, then reloads the grid
    ''' from the database and raises RepopulateMeds so listeners can refresh their own lists.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean

        Dim sStatus, sqlstmt, sEffectiveDate, sEndDate, strMedRxCui, sDose, sForm, strRoute, strFrequency, strMedication As String
        Dim strPatientID As String = gnCurrentPatientId.ToString
        ' Counts the rows seen so far, so that row 0 (the grid's header row) is skipped.
        Dim counter As Short = 0
        Dim rowMed As Row
        Dim medications_id As String
        Dim lngRxCui As Long


        'loop through active meds and add new ones
        For Each rowMed In fgActiveMedication.Rows
            ' A key is fetched on every pass of the loop, before the header and external-flag
            ' checks.
            medications_id = GetKey(ZTableName, "medications_id")
            If counter <> 0 Then 'don't do this for the heading row
                ' Column 1 is the external flag. Rows loaded by PopulateMeds have it set to False,
                ' so only rows brought over from the import grid are inserted.
                If rowMed(1) Then 'if it's an external medication

                    ' Anything that is not a whole number, such as the "N/A" written on import, is
                    ' stored as SQL NULL. For example, "N/A" fails TryParse and becomes NULL,
                    ' while "197361" is written as the number 197361.
                    If Long.TryParse(CStr(rowMed(3)), lngRxCui) Then
                        strMedRxCui = lngRxCui.ToString
                    Else
                        strMedRxCui = "NULL"
                    End If
                    strMedication = FixQuotesForSql(rowMed(4))
                    sDose = FixQuotesForSql(rowMed(5))
                    sForm = FixQuotesForSql(rowMed(6))
                    strRoute = FixQuotesForSql(rowMed(7))
                    strFrequency = FixQuotesForSql(rowMed(8))
                    sEffectiveDate = "'" & FixQuotesForSql(CStr(rowMed(9))) & "'"
                    sEndDate = "'" & FixQuotesForSql(CStr(rowMed(10))) & "'"

                    ' The import writes "N/A" for a missing date. The check uses the raw cell, not
                    ' the quoted value, and turns it into NULL.
                    If CStr(rowMed(9)) = "N/A" Then
                        sEffectiveDate = "NULL"
                    End If
                    ' An open end date means the medication is still being taken. A row whose
                    ' dateStopped was empty is saved with closed_dt NULL and status Active, and
                    ' any real stop date makes it Inactive.
                    If CStr(rowMed(10)) = "N/A" Then
                        sEndDate = "NULL"
                        sStatus = "Active"
                    Else
                        sStatus = "Inactive"
                    End If

                    ' Update to DB
                    sqlstmt = "INSERT INTO dbo.patient_medications(patient_id, medications_id, rxcui, medication, dose, form, route, frequency, effective_dt, closed_dt, status) VALUES (" & strPatientID & ", " & medications_id & ", " & strMedRxCui & ", '" & strMedication & "', '" & sDose & "', '" & sForm & "', '" & strRoute & "', '" & strFrequency & "', " & sEffectiveDate & ", " & sEndDate & ", '" & sStatus & "')"

                    ExecuteNonQuery(gDBConnection1, CommandType.Text, sqlstmt)
                End If
            End If
            counter += 1
        Next

        ' After the reload, the newly saved rows come back from the database with the external
        ' flag False, so a second save does not insert them again.
        PopulateMeds()
        RaiseEvent RepopulateMeds()

    End Function

#End Region

#Region "Data Functions"

    ''' <summary>
    ''' Rebuilds the active grid from the database and is called from both the constructor and
    ''' SaveComplete. Rows it adds are marked non-external, which keeps them out of pbRemove and
    ''' SaveComplete.
    ''' </summary>
    Public Sub PopulateMeds()
        Dim dr As SqlDataReader 'for sql queries
        Dim rowTemp As Row
        Dim strSel As String

        'clear out the active list, if necessary
        fgActiveMedication.Rows.RemoveRange(1, fgActiveMedication.Rows.Count - 1)

        'get active patient meds
        strSel = "select rxcui, medication , dose , form , route ,frequency, effective_dt,closed_dt, status from patient_medications " & _
         " where patient_id = " & _
         gnCurrentPatientId.ToString & " and (closed_dt is null OR closed_dt > '" & _
         Today.ToString("u").Substring(0, 10) & "') order by status ASC, effective_dt DESC"

        ' The query keeps open-ended rows and rows closing after today. Today is formatted with
        ' the "u" pattern and cut to its first 10 characters, giving yyyy-MM-dd. Sorting by status
        ' ascending puts "Active" before "Inactive", with the newest start date first within each.
        dr = ExecuteReader(gDBConnection1, CommandType.Text, strSel)

        While (dr.Read())

            rowTemp = fgActiveMedication.Rows.Add
            ' Column 2 is left empty here, while the import fills it with "*".
            rowTemp(1) = False
            rowTemp(3) = dr("rxcui")
            rowTemp(4) = sNullToEmpty(dr("medication"))
            rowTemp(5) = sNullToEmpty(dr("dose"))
            rowTemp(6) = sNullToEmpty(dr("form"))
            rowTemp(7) = sNullToEmpty(dr("route"))
            rowTemp(8) = sNullToEmpty(dr("frequency"))
            ' Ordinals 6 and 7 are effective_dt and closed_dt in the select list above, so a null
            ' date leaves the cell blank instead of showing a converted value.
            If Not dr.IsDBNull(6) Then rowTemp(9) = dtNullToEmpty(dr("effective_dt")).ToShortDateString
            If Not dr.IsDBNull(7) Then rowTemp(10) = dtNullToEmpty(dr("closed_dt")).ToShortDateString

            ' Rows are resized after each addition so that long medication text wraps.
            fgActiveMedication.Styles.Normal.WordWrap = True
            fgActiveMedication.AutoSizeRows()

        End While

        ' The reader is closed only once every row has been read.
        dr.Close()

    End Sub

#End Region

#Region "Form Functions"

    ' Import button loads an external medication list from a file
    Private Sub pbImportMedList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbImportMedList.Click

        'Track whether any entry failed to load
        Dim blnImportError As Object = False

        ' Import from file
        Dim strFilePath As String = getFilenameFromUser(True, "Text Files|*.xml", "c:\", "Select Medication File")

        ' Cancel?
        If strFilePath = "" Then Exit Sub

        'Create new xmlDocument and load file
        Dim xmlDoc As New Xml.XmlDocument
        ' With no resolver, external DTDs and entities referenced by the file are not fetched
        ' while it loads.
        xmlDoc.XmlResolver = Nothing
        Try
            ' If the load fails, the method exits before the import grid is cleared, so rows
            ' already there stay.
            xmlDoc.Load(strFilePath)
        Catch exx As Exception
            MessageBox.Show("Error 1: Problem reading document.")
            Exit Sub
        End Try

        ' Clear med import grid
        fgExternalMedication.Rows.RemoveRange(1, fgExternalMedication.Rows.Count - 1)

        'Load medication info from xml into med import grid
        Dim nlMedications As Xml.XmlNodeList = xmlDoc.SelectNodes("/medList/medication")
        ' Only medication elements directly under a medList root are read.
        For Each nodeMedication As XmlNode In nlMedications
            Dim rowTemp As Row
            ' A medication element missing any expected child makes SelectSingleNode return
            ' Nothing, and the InnerText call throws. The catch then drops that partly filled row
            ' and flags the error instead of aborting the whole import.
            Try
                rowTemp = fgExternalMedication.Rows.Add
                rowTemp(1) = True 'external flag
                rowTemp(2) = "*"
                'rxcui
                rowTemp(3) = nodeMedication.SelectSingleNode("rxNorm").InnerText
                If rowTemp(3) = "" Then rowTemp(3) = "N/A"
                'medication name
                rowTemp(4) = nodeMedication.SelectSingleNode("brandName").InnerText
                If rowTemp(4) = "" Then
                    ' Clearing the external flag makes pbAdd refuse to move this row, so a
                    ' nameless medication can never be saved.
                    rowTemp(4) = "**MEDICATION NAME UNAVAILABLE**"
                    rowTemp(1) = False
                End If
                'dose
                rowTemp(5) = nodeMedication.SelectSingleNode("dose").InnerText
                If rowTemp(5) = "" Then rowTemp(5) = "N/A"
                'form
                rowTemp(6) = nodeMedication.SelectSingleNode("form").InnerText
                If rowTemp(6) = "" Then rowTemp(6) = "N/A"
                'route
                rowTemp(7) = nodeMedication.SelectSingleNode("route").InnerText
                If rowTemp(7) = "" Then rowTemp(7) = "N/A"
                'frequency
                rowTemp(8) = nodeMedication.SelectSingleNode("frequency").InnerText
                If rowTemp(8) = "" Then rowTemp(8) = "N/A"
                'start date
                rowTemp(9) = nodeMedication.SelectSingleNode("dateStarted").InnerText
                If rowTemp(9) = "" Then rowTemp(9) = "N/A"
                'end date
                rowTemp(10) = nodeMedication.SelectSingleNode("dateStopped").InnerText
                If rowTemp(10) = "" Then rowTemp(10) = "N/A"
            Catch ex As Exception
                blnImportError = True
                fgExternalMedication.Rows.Remove(rowTemp)
            End Try
        Next

        ' A single message is shown however many entries failed.
        If blnImportError = True Then MessageBox.Show("Error reading file. Some entries may not have loaded properly.")

    End Sub

    ''' <summary>
    ''' Copies the selected import row into the active grid, where SaveComplete will pick it up.
    ''' Rows whose flag was cleared on import are silently ignored.
    ''' </summary>
    Private Sub pbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAdd.Click

        ' Make sure a row is selected
        If fgExternalMedication.RowSel <= 0 Then
            MessageBox.Show("Please select a medication to add.")
            Exit Sub
        End If

        ' Check to see if it is an external medication
        If fgExternalMedication.Item(fgExternalMedication.RowSel, 1) Then
            moveGridSelection(fgExternalMedication, fgActiveMedication, fgExternalMedication.RowSel)
        End If


    End Sub

    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click

        ' Make sure a row is selected
        If fgActiveMedication.RowSel > 0 Then

            ' Check to see if it is an external medication
            If fgActiveMedication.Item(fgActiveMedication.RowSel, 1) Then
                moveGridSelection(fgActiveMedication, fgExternalMedication, fgActiveMedication.RowSel)
            Else
                MessageBox.Show("Not an external medication.")
                Exit Sub
            End If

        Else
            MessageBox.Show("Please select a medication to add.")
            Exit Sub
        End If

    End Sub

    'get a filename from an open file dialog
    Public Function getFilenameFromUser(ByVal shouldFilter As Boolean, ByVal filterType As String, ByVal initialDirectory As String, ByVal title As String) As String

        ' The empty default is what the import handler treats as a cancelled dialog.
        getFilenameFromUser = ""

        'Create an openfiledialog box
        Dim openFileDialog1 As New OpenFileDialog

        With openFileDialog1
            .Title = title
            .InitialDirectory = initialDirectory

            'if we are filtering the list, then only show certain file types
            If shouldFilter = True Then .Filter = filterType

            If .ShowDialog() = DialogResult.OK Then
                getFilenameFromUser = .FileName
            End If
        End With

    End Function

    ''' <summary>
    ''' Assumes both grids share the same column layout. It appends the copied row at the end of
    ''' toGrid and then deletes the source row, so a medication is never in both grids at once.
    ''' </summary>
    Public Sub moveGridSelection(ByRef fromGrid As C1FlexGrid, ByRef toGrid As C1FlexGrid, ByVal selRow As Short)

        Dim rowNew As Row
        Dim col As Short
        Dim tempSel As Object = selRow

        rowNew = toGrid.Rows.Add

        ' Column 0 is not copied, and columns from 1 up are copied by position.
        For col = 1 To fromGrid.Cols.Count - 1
            rowNew.Item(col) = fromGrid.Item(tempSel, col)
        Next

        fromGrid.Rows.Remove(tempSel)

    End Sub

#End Region

End Class
