' Handles the vaccination edit form's publication grid, the rows it adds when a vaccine is chosen,
' the route and site mirroring, error marking and the date-field lock toggles.
' LoadPublicationPresented reads publication rows through a join on gDBConnection1.
' InsertPublicationPresented writes them one row at a time on gDBConnection2, taking patient and
' vaccination ids from gnCurrentPatientId and txtVaccinationID rather than from the grid. Once the
' vaccine combo has been clicked, choosing a vaccine appends grid rows for each matching vaccine
' group. Error marking works in two steps: hovering btnMark, or releasing the mouse over
' cmbAdministeringPv, stores the highlighted text and its label in markedText and markedLabel, and
' clicking btnMark turns them into an fgErrors row.
#Region " imports "

Imports System.Data.SqlClient

Imports C1.Win.C1FlexGrid

Imports melralin.solutions.swdbhelper
Imports melralin.solutions.swwindowcontrols
Imports melralin.Solutions.globals

#End Region

Partial Public Class PatientVaccinationsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

#Region " imports "

#End Region

#Region "ERROR MARKING"

#End Region

#Region " Controls "

#End Region

#Region "Publication Presented"

    ''' <summary>
    ''' Saves one grid row. An existing publication_presented_id updates that record; otherwise a
    ''' new key is requested and the row is inserted. Patient and vaccination come from form state,
    ''' not from the row, so the row is filed under whichever vaccination txtVaccinationID holds at
    ''' save time. Numeric ids pass through SqlInteger and text has its single quotes doubled before
    ''' being joined into the statement.
    ''' </summary>
    Private Sub InsertPublicationPresented(ByVal row As Integer)

        Dim sql As String
        Dim lKey As Integer

        ' A row whose id cell compares equal to Nothing takes the insert branch, and rows added by
        ' GetPublicationCVXValue carry no id. Any other value is treated as an existing key and,
        ' through SqlInteger, must parse as a whole number.
        If Not fgPublicationPresented(row, "publication_presented_id") = Nothing Then

            ' The date cell goes through CDate and the universal sortable format, whose first ten
            ' characters are yyyy-MM-dd, so the time part is dropped. Quote doubling turns a
            ' description such as child's into the literal 'child''s' inside the SQL.
            sql = "UPDATE publication_presented SET " & _
                "vis_barcodes_id = " + SqlInteger(fgPublicationPresented(row, "vis_barcodes_id")) + ", " & _
                "date_presented = '" + CDate(fgPublicationPresented.Item(row, "date_presented")).ToString("u").Substring(0, 10) + "', " & _
                "patient_id = " + gnCurrentPatientId.ToString + ", " & _
                "vaccination_id = " + SqlInteger(txtVaccinationID.Text) + ", " & _
                "vaccine_group_name = '" + fgPublicationPresented(row, "description_cvx").ToString.Replace("'", "''") + "', " & _
                "uncertain_formulation_cvx = '" + fgPublicationPresented(row, "uncertain_formulation_cvx").ToString.Replace("'", "''") + "' " & _
                "WHERE publication_presented_id = " + SqlInteger(fgPublicationPresented(row, "publication_presented_id"))
            ' Runs on gDBConnection2, a different connection from the gDBConnection1 that
            ' LoadPublicationPresented reads with.
            dbHelper.ExecuteNonQuery(gDBConnection2, CommandType.Text, sql)

        Else

            ' GetKey is given the table and key column names, and the value it returns becomes the
            ' new record's primary key.
            lKey = GetKey("publication_presented", "publication_presented_id")

            ' The column list must line up one for one with the VALUES list below. In this branch
            ' uncertain_formulation_cvx is written as a number through SqlInteger.
            sql = "INSERT INTO publication_presented(publication_presented_id" + ", " + _
                                                    "vis_barcodes_id" + ", " + _
                                                    "date_presented" + ", " + _
                                                    "patient_id" + ", " + _
                                                    "vaccination_id" + ", " + _
                                                    "vaccine_group_name" + ", " + _
                                                    "uncertain_formulation_cvx" + ") " + _
            "VALUES(" + lKey.ToString + "," + SqlInteger(fgPublicationPresented(row, "vis_barcodes_id")) + ", " + _
                     "'" + CDate(fgPublicationPresented(row, "date_presented")).ToString("u").Substring(0, 10) + "'," + _
                       gnCurrentPatientId.ToString + ", " + _
                       SqlInteger(txtVaccinationID.Text) + ", '" + _
                       fgPublicationPresented(row, "description_cvx").ToString.Replace("'", "''") + "', " + _
                       SqlInteger(fgPublicationPresented(row, "uncertain_formulation_cvx")) + ") "
            ' The key is written back after the insert runs, so saving the same row again
            ' takes the UPDATE branch. If the insert fails, the row keeps no key.
            dbHelper.ExecuteNonQuery(gDBConnection2, CommandType.Text, sql)
            fgPublicationPresented(row, "publication_presented_id") = lKey

        End If

    End Sub 'InsertPublicationPresented

    ''' <summary>
    ''' Normalizes a value by parsing it as a 64-bit integer and printing it again, so only digits
    ''' and an optional sign reach the SQL. For example " 0042 " parses to 42 and returns "42". An
    ''' empty string, non-numeric text or a value beyond the Long range makes Long.Parse throw, and
    ''' a Nothing value fails at ToString.
    ''' </summary>
    Private Function SqlInteger(ByVal value As Object) As String
        Return Long.Parse(value.ToString).ToString
    End Function 'SqlInteger

    ''' <summary>
    ''' Rebuilds the publication grid from the database for the current patient and the vaccination
    ''' in txtVaccinationID.
    ''' </summary>
    Private Sub LoadPublicationPresented()

        Dim SqlDrPublication As SqlDataReader
        Dim rowPublication As Row
        Dim SqlPublication As String

        ' Setting the count to one keeps only the first row and drops the data rows of any earlier
        ' load, so calling this again does not duplicate rows.
        fgPublicationPresented.Rows.Count = 1

        ' The WHERE clause joins the two tables on vis_barcodes_id, so a publication_presented
        ' record without a matching VISBarcodes row is not loaded. The vaccination id goes through
        ' SqlInteger, so an empty txtVaccinationID throws before any query runs.
        SqlPublication = "SELECT ppr.publication_presented_id, " + _
                                "ppr.date_presented, " + _
                                "vb.vis_encoded_text, " + _
                                "vb.edition_date, " + _
                                "vb.vis_barcodes_id, " + _
                                "ppr.vaccine_group_name, " + _
                                "ppr.uncertain_formulation_cvx " + _
                           "FROM VISBarcodes vb, publication_presented ppr " + _
                          "WHERE vb.vis_barcodes_id = ppr.vis_barcodes_id " + _
                            "AND ppr.vaccination_id = " + SqlInteger(txtVaccinationID.Text) + _
                            " AND ppr.patient_id = " + gnCurrentPatientId.ToString

        SqlDrPublication = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SqlPublication)

        ' Each record becomes one appended grid row. Every column passes through the NullToEmpty
        ' helper that matches its type before it is stored in a cell.
        While SqlDrPublication.Read
            rowPublication = fgPublicationPresented.Rows.Add
            ' The description column's drop-down list comes from publications and is set inside
            ' the loop, so it is applied only when at least one record is read.
            CType(fgPublicationPresented.Cols("description"), RowCol).ComboList = publications
            ' This id is what later sends the row to the UPDATE branch of
            ' InsertPublicationPresented.
            rowPublication("publication_presented_id") = intNullToEmpty(SqlDrPublication("publication_presented_id"))
            rowPublication("vis_barcodes_id") = intNullToEmpty(SqlDrPublication("vis_barcodes_id"))
            rowPublication("description") = sNullToEmpty(SqlDrPublication("vis_encoded_text"))
            ' date_published is filled from the barcode's edition_date. InsertPublicationPresented
            ' does not write this column back.
            rowPublication("date_published") = dtNullToEmpty(SqlDrPublication("edition_date"))
            rowPublication("date_presented") = dtNullToEmpty(SqlDrPublication("date_presented"))
            rowPublication("description_cvx") = sNullToEmpty(SqlDrPublication("vaccine_group_name"))
            rowPublication("uncertain_formulation_cvx") = intNullToEmpty(SqlDrPublication("uncertain_formulation_cvx"))
        End While

        ' A SqlConnection without multiple active result sets allows only one open reader, so this
        ' close must come before the next ExecuteReader on gDBConnection1.
        SqlDrPublication.Close()

    End Sub 'LoadPublicationPresented

#End Region

#Region "Vaccination"

    ''' <summary>
    ''' A click sets enableSelectedIndexChange. These handlers only ever set it, so every later
    ''' index change on the combo will append rows.
    ''' </summary>
    Private Sub cmbVaccinations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVaccinations.Click
        enableSelectedIndexChange = True
    End Sub 'cmbVaccinations_Click

    ''' <summary>
    ''' Index changes raised before any click on the combo do nothing.
    ''' </summary>
    Private Sub cmbVaccinations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVaccinations.SelectedIndexChanged
        If enableSelectedIndexChange Then
            GetPublicationCVXValue()
        End If
    End Sub 'cmbVaccinations_SelectedIndexChanged

    ''' <summary>
    ''' Looks up the vaccine groups for the chosen vaccine and appends one grid row per match, with
    ''' description_cvx and uncertain_formulation_cvx filled in and no publication_presented_id, so
    ''' a later save inserts them. Existing grid rows are kept, so each further selection adds its
    ''' matches after them.
    ''' </summary>
    Private Sub GetPublicationCVXValue()

        Dim SqlDrCvx As SqlDataReader
        Dim rowPublicaiton As Row
        Dim SqlCvx As String

        ' VISVaccines is matched by substring: the combo text is wrapped in % wildcards, so a text
        ' such as MMR matches any description containing it. The three tables are chained through
        ' cvx_code and uncertain_formulation_cvx, so a vaccine with several groups yields several
        ' rows.
        SqlCvx = "select vc.uncertain_formulation_cvx, " + _
                        "vgn.description, " + _
                        "visv.cvx_code " + _
                   "from vaccine_codes vc, vaccine_group_name vgn, VISVaccines visv " + _
                  "where visv.description LIKE'%" + cmbVaccinations.Text.ToString.Replace("'", "''") + "%' " + _
                    "and vgn.uncertain_formulation_cvx = vc.uncertain_formulation_cvx " + _
                    "and visv.cvx_code = vc.cvx_code"


        SqlDrCvx = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SqlCvx)

        While SqlDrCvx.Read
            rowPublicaiton = fgPublicationPresented.Rows.Add
            rowPublicaiton("description_cvx") = sNullToEmpty(SqlDrCvx("description"))
            rowPublicaiton("uncertain_formulation_cvx") = intNullToEmpty(SqlDrCvx("uncertain_formulation_cvx"))
            ' Gives the description column its drop-down list from publications, as
            ' LoadPublicationPresented does.
            CType(fgPublicationPresented.Cols("description"), RowCol).ComboList = publications
        End While

        SqlDrCvx.Close()

    End Sub 'GetPublicationCVXValue

#End Region

#Region "Route and Site"

    ''' <summary>
    ''' Copies the chosen site's SelectedValue into txtInjectionSite, but only once bLoadComplete is
    ''' set, so index changes raised before loading completes leave the text box unchanged.
    ''' </summary>
    Private Sub cmbSite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSite.SelectedIndexChanged

        If bLoadComplete Then
            txtInjectionSite.Text = cmbSite.SelectedValue
        End If

    End Sub 'cmbSite_SelectedIndexChanged

    ''' <summary>
    ''' Uses the same guard and copying as the site combo, writing the route's SelectedValue into
    ''' txtRoute.
    ''' </summary>
    Private Sub cmbRoute_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoute.SelectedIndexChanged
        If bLoadComplete Then
            txtRoute.Text = cmbRoute.SelectedValue
        End If
    End Sub 'cmbRoute_SelectedIndexChanged

#End Region

#Region "Administering Pv"

    ''' <summary>
    ''' Runs CheckIfMistake on every completion-status change, the same call the Load handler makes.
    ''' </summary>
    Private Sub cmbCompletionStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompletionStatus.SelectedIndexChanged

        CheckIfMistake()

    End Sub 'cmbCompletionStatus_SelectedIndexChanged

#End Region

#Region " Mark Error "

    ''' <summary>
    ''' Calls CheckIfMistake once at load, so it also runs when the completion status never changes.
    ''' </summary>
    Private Sub PatientVaccinationsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckIfMistake()

    End Sub 'PatientVaccinationsEdit_Load

    ''' <summary>
    ''' Relies on markedText and markedLabel having been set already, by CheckHighlight on hover or
    ''' by cmbAdministeringPv_MouseUp. With a word stored, it asks for confirmation and adds one
    ''' fgErrors row holding the word and its field label. Nothing here stops the same word from
    ''' being added twice.
    ''' </summary>
    Private Sub btnMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMark.Click

        Dim errRow As Row

        If markedText <> "" Then
            If MessageBox.Show("Mark " + markedText.ToUpper + " as error?", "Mark as Error", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                errRow = fgErrors.Rows.Add
                fgErrors(errRow.Index, "word") = markedText
                fgErrors(errRow.Index, "field_name") = markedLabel
            End If
        Else
            MessageBox.Show("Highlight the word you wish to mark as error.")
        End If

    End Sub 'btnMark_Click

    ''' <summary>
    ''' Finds the first highlighted text on the two tab pages and stores it with its label. Controls
    ''' are scanned in a fixed order: text boxes on page 0 then page 1, combo boxes on page 0 then
    ''' page 1, date edits on page 0 then page 1. The first control with a non-empty selection ends
    ''' the search, so earlier groups win when several selections exist.
    ''' </summary>
    Private Sub CheckHighlight()

        Me.Refresh()

        Dim objCtrl As Object
        Dim tempText As String
        Dim index As Integer
        ' Both fields are cleared on every call, so a hover with nothing highlighted makes
        ' btnMark_Click show its prompt.
        markedLabel = ""
        markedText = ""

        'textboxes on first tab page 
        For Each objCtrl In TabControl1.TabPages(0).Controls
            If TypeOf objCtrl Is swTextBox Then
                If CType(objCtrl, swTextBox).SelectionLength > 0 Then
                    If CType(objCtrl, swTextBox).SelectedText <> "" Then
                        markedText = CType(objCtrl, swTextBox).SelectedText
                        ' A field's label is expected one step earlier in tab order: a text box
                        ' with TabIndex 7 pairs with the Label whose TabIndex is 6 on the same
                        ' page. If no label matches, markedLabel stays empty.
                        index = CType(objCtrl, swTextBox).TabIndex - 1
                    End If
                End If

                ' markedText was cleared at entry, so a non-empty value here means this control
                ' held the selection.
                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(0).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next
                    ' Saving Text, deleting the selected text and restoring Text leaves the
                    ' content unchanged but removes the highlight. As a result, a second hover
                    ' before clicking finds no selection and clears markedText again.
                    tempText = CType(objCtrl, TextBox).Text
                    CType(objCtrl, TextBoxBase).SelectedText = ""
                    CType(objCtrl, TextBoxBase).SelectionLength = 0
                    CType(objCtrl, TextBox).Text = tempText
                    Exit Sub
                End If
            End If
        Next

        'textboxes on second tab page 
        For Each objCtrl In TabControl1.TabPages(1).Controls
            If TypeOf objCtrl Is swTextBox Then
                If CType(objCtrl, swTextBox).SelectionLength > 0 Then
                    If CType(objCtrl, swTextBox).SelectedText <> "" Then
                        markedText = CType(objCtrl, swTextBox).SelectedText
                        index = CType(objCtrl, swTextBox).TabIndex - 1
                    End If
                End If

                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(1).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next
                    tempText = CType(objCtrl, TextBox).Text
                    CType(objCtrl, TextBoxBase).SelectedText = ""
                    CType(objCtrl, TextBoxBase).SelectionLength = 0
                    CType(objCtrl, TextBox).Text = tempText
                    Exit Sub
                End If
            End If
        Next

        'combo boxes on first tab page 
        For Each objCtrl In TabControl1.TabPages(0).Controls
            If TypeOf objCtrl Is swComboBox Then
                If CType(objCtrl, swComboBox).SelectionLength > 0 Then
                    If CType(objCtrl, swComboBox).SelectedText <> "" Then
                        markedText = CType(objCtrl, swComboBox).SelectedText
                        index = CType(objCtrl, swComboBox).TabIndex - 1
                    End If
                End If

                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(0).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next
                    tempText = CType(objCtrl, ComboBox).Text
                    CType(objCtrl, ComboBox).SelectedText = ""
                    CType(objCtrl, ComboBox).SelectionLength = 0
                    CType(objCtrl, ComboBox).Text = tempText
                    Exit Sub
                End If
            End If
        Next

        'combo boxes on second tab page 
        For Each objCtrl In TabControl1.TabPages(1).Controls
            If TypeOf objCtrl Is swComboBox Then
                If CType(objCtrl, swComboBox).SelectionLength > 0 Then
                    If CType(objCtrl, swComboBox).SelectedText <> "" Then
                        markedText = CType(objCtrl, swComboBox).SelectedText
                        index = CType(objCtrl, swComboBox).TabIndex - 1
                    End If
                End If

                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(1).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next
                    tempText = CType(objCtrl, ComboBox).Text
                    CType(objCtrl, ComboBox).SelectedText = ""
                    CType(objCtrl, ComboBox).SelectionLength = 0
                    CType(objCtrl, ComboBox).Text = tempText
                    Exit Sub
                End If
            End If
        Next

        'date edits on first tab page 
        For Each objCtrl In TabControl1.TabPages(0).Controls
            ' Date edits have their selection and label recorded like the other groups, but their
            ' highlight is left in place.
            If TypeOf objCtrl Is C1.Win.C1Input.C1DateEdit Then
                If CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectionLength > 0 Then
                    If CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectedText <> "" Then
                        markedText = CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectedText
                        index = CType(objCtrl, C1.Win.C1Input.C1DateEdit).TabIndex - 1
                    End If
                End If

                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(0).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next
                    tempText = CType(objCtrl, C1.Win.C1Input.C1DateEdit).Text
                    Exit Sub
                End If
            End If
        Next

        'date edits on second tab page 
        For Each objCtrl In TabControl1.TabPages(1).Controls
            If TypeOf objCtrl Is C1.Win.C1Input.C1DateEdit Then
                If CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectionLength > 0 Then
                    If CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectedText <> "" Then
                        markedText = CType(objCtrl, C1.Win.C1Input.C1DateEdit).SelectedText
                        index = CType(objCtrl, C1.Win.C1Input.C1DateEdit).TabIndex - 1
                    End If
                End If

                If markedText <> "" Then
                    Dim objLabel
                    For Each objLabel In TabControl1.TabPages(1).Controls
                        If TypeOf objLabel Is Label Then
                            If CType(objLabel, Label).TabIndex = index Then
                                markedLabel = CType(objLabel, Label).Text
                                Exit For
                            End If
                        End If
                    Next

                    tempText = CType(objCtrl, C1.Win.C1Input.C1DateEdit).Text
                    Exit Sub
                End If
            End If
        Next
    End Sub 'CheckHighlight

    Private Sub btnMark_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMark.MouseEnter

        CheckHighlight()

    End Sub 'btnMark_MouseEnter

    Private Sub btnMark_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMark.MouseLeave

    End Sub 'btnMark_MouseLeave

    ''' <summary>
    ''' Captures a selection in cmbAdministeringPv when the left mouse button is released, using the
    ''' same TabIndex-minus-one label pairing. sender is accessed late-bound, so it must expose
    ''' SelectedText and TabIndex at run time.
    ''' </summary>
    Private Sub cmbAdministeringPv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbAdministeringPv.MouseUp
        If e.Button = MouseButtons.Left And Not sender.SelectedText = "" Then
            Dim index As Integer = 0

            If Not sender.SelectedText = "" Then
                markedText = sender.SelectedText
                index = sender.TabIndex - 1
            End If

            ' Both pages are searched, and the second loop runs even after a match on the first,
            ' so a matching label on page 1 replaces one from page 0. With no match, markedLabel
            ' keeps its previous value.
            Dim objLabel
            For Each objLabel In TabControl1.TabPages(0).Controls
                If TypeOf objLabel Is Label Then
                    If CType(objLabel, Label).TabIndex = index Then
                        markedLabel = CType(objLabel, Label).Text
                        Exit For
                    End If
                End If
            Next
            For Each objLabel In TabControl1.TabPages(1).Controls
                If TypeOf objLabel Is Label Then
                    If CType(objLabel, Label).TabIndex = index Then
                        markedLabel = CType(objLabel, Label).Text
                        Exit For
                    End If
                End If
            Next

        End If
    End Sub 'cmbAdministeringPv_MouseUp

#End Region

#Region "Generic button codes"

    ''' <summary>
    ''' Each generic button toggles ReadOnly on one date field: this one dtpStart, the others
    ''' dtpEnd, dtpExpDate and dtpPublishedDT. The ElseIf covers exactly the remaining case, so each
    ''' click flips the state.
    ''' </summary>
    Private Sub SwButtonGeneric4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwButtonGeneric4.Click

        If dtpStart.ReadOnly Then
            dtpStart.ReadOnly = False
        ElseIf Not dtpStart.ReadOnly Then
            dtpStart.ReadOnly = True
        End If

    End Sub 'SwButtonGeneric4_Click

    Private Sub SwButtonGeneric5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwButtonGeneric5.Click

        If dtpEnd.ReadOnly Then
            dtpEnd.ReadOnly = False
        ElseIf Not dtpEnd.ReadOnly Then
            dtpEnd.ReadOnly = True
        End If

    End Sub 'SwButtonGeneric5_Click

    Private Sub SwButtonGeneric3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwButtonGeneric3.Click

        If dtpExpDate.ReadOnly Then
            dtpExpDate.ReadOnly = False
        ElseIf Not dtpExpDate.ReadOnly Then
            dtpExpDate.ReadOnly = True
        End If

    End Sub 'SwButtonGeneric3_Click

    ''' <summary>
    ''' Same toggle for dtpPublishedDT; two clicks return it to the state it started in.
    ''' </summary>
    Private Sub SwButtonGeneric1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwButtonGeneric1.Click

        If dtpPublishedDT.ReadOnly Then
            dtpPublishedDT.ReadOnly = False
        ElseIf Not dtpPublishedDT.ReadOnly Then
            dtpPublishedDT.ReadOnly = True
        End If

    End Sub 'SwButtonGeneric1_Click

#End Region

End Class

'PatientVaccinationsEdit
