Imports System.Data.SqlClient
Imports melralin.solutions.globals
Imports Melralin.Solutions.swWindowControls

Namespace melralin.solutions.swfrmStandardSave

    ''' <summary>
    ''' The standard window with Save. On load it reads the row of ZTableName whose key columns hold the values of
    ''' the key controls (ZIsKey), or starts a new row, into myDataset and binds the sw controls to it by their
    ''' ZColumnName. Save: ValidateForm (messages from AddErrorMessage stop it) -> GetNewKey (new rows) ->
    ''' SaveBegin -> INSERT/UPDATE of the row (unless bManualSave) -> SaveComplete, then the window closes.
    ''' </summary>
    Public Class swfrmStandardSave
        Inherits swfrmStandard.swfrmStandard

        ''' <summary>
        ''' Save sits at the top of the button strip, above the Close button that the base form
        ''' already placed.
        ''' </summary>
        Protected Friend WithEvents swButtonSave As swButtonGeneric
        ''' <summary>
        ''' LoadRecord sets this, and it stays True unless a stored row was read. Save reads it to
        ''' decide on GetNewKey and sets it to False after saving.
        ''' </summary>
        Protected bNew As Boolean
        ''' <summary>
        ''' When set, Save skips WriteRecord, but ValidateForm, SaveBegin and SaveComplete still
        ''' run.
        ''' </summary>
        Protected bManualSave As Boolean
        ''' <summary>
        ''' Cleared at the start of each Save click, so only messages added during that attempt stop
        ''' it.
        ''' </summary>
        Private ReadOnly errorMessages As New List(Of String)
        ''' <summary>
        ''' Holds the key controls' columns that exist in the table, in control order. WriteRecord
        ''' builds its UPDATE WHERE from these, and when the list is empty nothing is written.
        ''' </summary>
        Private ReadOnly keyColumns As New List(Of String)

        Public Sub New()
            swButtonSave = New swButtonGeneric()
            swButtonSave.Name = "swButtonSave"
            swButtonSave.Text = "Save"
            swButtonSave.Location = New Point(8, 8)
            swButtonSave.Size = New Size(64, 64)
            ' Save covers y 8 to 72, so Close starting at 80 keeps the same 8-pixel gap.
            swButtonClose.Location = New Point(8, 80)
            pnlStandard.Controls.Add(swButtonSave)
        End Sub

        ''' <summary>Adds a message to show when ValidateForm ends; any message stops the save.</summary>
        Public Sub AddErrorMessage(ByVal message As String)
            errorMessages.Add(message)
        End Sub

        ''' <summary>
        ''' Returning False stops the save silently. Messages added with AddErrorMessage stop it
        ''' with a message box, even when this returns True.
        ''' </summary>
        Public Overridable Function ValidateForm() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Called only for new rows, after validation. Returning False stops the save before
        ''' SaveBegin.
        ''' </summary>
        Public Overridable Function GetNewKey() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Returning False stops the save before the row is written.
        ''' </summary>
        Public Overridable Function SaveBegin() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Its return value is ignored, and the window closes either way.
        ''' </summary>
        Public Overridable Function SaveComplete() As Boolean
            Return True
        End Function

        Protected Overrides Function LoadRecord() As Boolean
            bNew = True
            keyColumns.Clear()
            ' Without a table name no table is loaded and no control is bound, and the form counts
            ' as new.
            If String.IsNullOrEmpty(ZTableName) Then Return bNew
            Dim bound As New List(Of Control)
            FindBoundControls(Me, bound)
            ' The controls are late-bound through CObj, so ZIsKey and ZColumnName are read at run
            ' time.
            Dim keys As List(Of Control) = bound.Where(Function(c) CObj(c).ZIsKey).ToList()
            ' Without key controls nothing is read or bound.
            If keys.Count = 0 Then Return bNew

            Dim table As New DataTable(ZTableName)
            Using cn As SqlConnection = swglobals.OpenConnection()
                ' WHERE 1 = 0 returns no rows but fills the table's columns and types.
                ' ToColumnType needs those types to build the key parameters.
                Dim adapter As New SqlDataAdapter("SELECT * FROM dbo." & ZTableName & " WHERE 1 = 0", cn)
                adapter.Fill(table)
                Dim cmd As New SqlCommand("", cn)
                Dim where As New List(Of String)
                For Each c As Control In keys
                    Dim col As String = CObj(c).ZColumnName
                    ' A key control whose column is not in the table gets no WHERE term and is
                    ' left out of keyColumns.
                    If Not table.Columns.Contains(col) Then Continue For
                    keyColumns.Add(col)
                    ' where and Parameters grow together, so the names match. For example, keys id
                    ' and seq give "[id] = @k0 AND [seq] = @k1".
                    where.Add("[" & col & "] = @k" & where.Count)
                    cmd.Parameters.AddWithValue("@k" & cmd.Parameters.Count, ToColumnType(c.Text, table.Columns(col)))
                Next
                ' The row is queried only if at least one key column matched and every key
                ' control, matched or not, has text. An empty key means a new row. The second Fill
                ' adds rows to the table that already has its columns.
                If keyColumns.Count > 0 AndAlso keys.All(Function(c) c.Text <> "") Then
                    cmd.CommandText = "SELECT * FROM dbo." & ZTableName & " WHERE " & String.Join(" AND ", where)
                    adapter.SelectCommand = cmd
                    adapter.Fill(table)
                End If
            End Using

            If table.Rows.Count = 0 Then
                Dim row As DataRow = table.NewRow()
                For Each c As Control In keys
                    ' The new row's key columns take the key controls' text, and empty text gives
                    ' DBNull.
                    If table.Columns.Contains(CObj(c).ZColumnName) Then row(CObj(c).ZColumnName) = ToColumnType(c.Text, table.Columns(CObj(c).ZColumnName))
                Next
                ' A text box's own text (the Designer's default) fills its column where the new row has no value.
                For Each c As Control In bound
                    If TypeOf c Is swTextBox AndAlso c.Text <> "" AndAlso table.Columns.Contains(CObj(c).ZColumnName) AndAlso IsDBNull(row(CObj(c).ZColumnName)) Then row(CObj(c).ZColumnName) = ToColumnType(c.Text, table.Columns(CObj(c).ZColumnName))
                Next
                ' Rows.Add leaves the row in the Added state, which makes WriteRecord choose
                ' INSERT. A row read from the database starts Unchanged and becomes Modified when
                ' edited.
                table.Rows.Add(row)
            Else
                bNew = False
            End If
            ' Removing any earlier table of that name keeps Tables.Add from failing when
            ' LoadRecord runs again.
            If myDataset.Tables.Contains(ZTableName) Then myDataset.Tables.Remove(ZTableName)
            myDataset.Tables.Add(table)

            For Each c As Control In bound
                Dim col As String = CObj(c).ZColumnName
                If Not table.Columns.Contains(col) Then Continue For
                ' Text boxes bind Text and the other sw controls bind ZBoundValue.
                ' OnPropertyChanged pushes each change into the row straight away.
                Dim b As New Binding(If(TypeOf c Is swTextBox, "Text", "ZBoundValue"), myDataset, ZTableName & "." & col, False, DataSourceUpdateMode.OnPropertyChanged)
                AddHandler b.Format, AddressOf FormatValue
                AddHandler b.Parse, AddressOf ParseValue
                c.DataBindings.Add(b)
            Next
            Return bNew
        End Function

        ''' <summary>The sw controls with a ZColumnName whose ZTableName is empty or the form's.</summary>
        Private Sub FindBoundControls(ByVal parent As Control, ByVal found As List(Of Control))
            For Each c As Control In parent.Controls
                If TypeOf c Is swTextBox OrElse TypeOf c Is swComboBox OrElse TypeOf c Is swCheckBox OrElse TypeOf c Is swRadioButton OrElse TypeOf c Is swDateTimePicker Then
                    Dim o As Object = c
                    If Not String.IsNullOrEmpty(o.ZColumnName) AndAlso (String.IsNullOrEmpty(o.ZTableName) OrElse String.Equals(o.ZTableName, ZTableName, StringComparison.OrdinalIgnoreCase)) Then found.Add(c)
                End If
                FindBoundControls(c, found)
            Next
        End Sub

        ''' <summary>
        ''' Empty input becomes DBNull. True written to a String column gives "Y". "1", "Y" or
        ''' "true" written to a Boolean column gives True, and any other text gives False. Otherwise
        ''' ChangeType converts, so "12" becomes 12 for an Int32 column, while "x" throws
        ''' FormatException.
        ''' </summary>
        Private Shared Function ToColumnType(ByVal value As Object, ByVal col As DataColumn) As Object
            If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then Return DBNull.Value
            If col.DataType Is GetType(String) AndAlso TypeOf value Is Boolean Then Return If(CBool(value), "Y", "N")
            If col.DataType Is GetType(Boolean) AndAlso TypeOf value Is String Then Return CBool(value.ToString() = "Y" OrElse value.ToString() = "1" OrElse String.Equals(value.ToString(), "True", StringComparison.OrdinalIgnoreCase))
            Return Convert.ChangeType(value, col.DataType)
        End Function

        ''' <summary>Column value to control: NULL shows as an empty text, dates as dates.</summary>
        Private Sub FormatValue(ByVal sender As Object, ByVal e As ConvertEventArgs)
            ' Only conversions to String are changed. Other target types receive the column value
            ' unchanged.
            If e.DesiredType IsNot GetType(String) Then Return
            If IsDBNull(e.Value) OrElse e.Value Is Nothing Then
                e.Value = ""
            ElseIf TypeOf e.Value Is Date AndAlso CDate(e.Value).TimeOfDay = TimeSpan.Zero Then
                e.Value = CDate(e.Value).ToShortDateString()
            Else
                e.Value = e.Value.ToString()
            End If
        End Sub

        ''' <summary>Control value to column: empty is NULL; a value the column cannot take leaves the column as it is.</summary>
        Private Sub ParseValue(ByVal sender As Object, ByVal e As ConvertEventArgs)
            Dim b As Binding = CType(sender, Binding)
            ' BindingField is the column name, the part after "ZTableName." in the binding's data
            ' member.
            Dim col As DataColumn = myDataset.Tables(ZTableName).Columns(b.BindingMemberInfo.BindingField)
            Try
                e.Value = ToColumnType(e.Value, col)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                ' On a bad value the current row's stored value is put back, so the column is
                ' unchanged. Other exception types propagate.
                e.Value = CType(b.BindingManagerBase.Current, DataRowView)(col.ColumnName)
            End Try
        End Sub

        Private Sub swButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles swButtonSave.Click
            errorMessages.Clear()
            Dim valid As Boolean = ValidateForm()
            ' Messages are checked before valid, so they show even when ValidateForm returned
            ' True.
            If errorMessages.Count > 0 Then
                MessageBox.Show(String.Join(vbCrLf, errorMessages), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If Not valid Then Return
            If bNew AndAlso Not GetNewKey() Then Return
            If Not SaveBegin() Then Return
            ' Writing is skipped under bManualSave, when no table is loaded, or when there are no
            ' key columns.
            If Not bManualSave AndAlso myDataset.Tables.Contains(ZTableName) AndAlso keyColumns.Count > 0 Then WriteRecord()
            SaveComplete()
            bNew = False
            ' SaveComplete may have already closed the form, so Close runs only while it is not
            ' disposed.
            If Not IsDisposed Then
                DialogResult = DialogResult.OK
                Close()
            End If
        End Sub

        ''' <summary>Writes the bound row: INSERT of its non-NULL columns, or UPDATE of the changed ones by its key.</summary>
        Private Sub WriteRecord()
            ' Ends the pending edit so the row holds the controls' values and its RowState
            ' reflects them.
            BindingContext(myDataset, ZTableName).EndCurrentEdit()
            Dim table As DataTable = myDataset.Tables(ZTableName)
            ' LoadRecord put exactly one row into the table, and this writes that row.
            Dim row As DataRow = table.Rows(0)
            Dim cmd As New SqlCommand()
            Dim names As New List(Of String)
            ' NULL columns are left out. For example, id=5, name NULL, qty=2 gives INSERT INTO
            ' dbo.T ([id], [qty]) VALUES (@p0, @p1).
            If row.RowState = DataRowState.Added Then
                For Each col As DataColumn In table.Columns
                    If IsDBNull(row(col)) Then Continue For
                    names.Add("[" & col.ColumnName & "]")
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, row(col))
                Next
                cmd.CommandText = "INSERT INTO dbo." & ZTableName & " (" & String.Join(", ", names) & ") VALUES (" &
                    String.Join(", ", cmd.Parameters.Cast(Of SqlParameter)().Select(Function(p) p.ParameterName)) & ")"
            ElseIf row.RowState = DataRowState.Modified Then
                For Each col As DataColumn In table.Columns
                    ' Object.Equals treats DBNull.Value as equal to itself, so NULLs that were not
                    ' changed are skipped.
                    If Object.Equals(row(col, DataRowVersion.Original), row(col)) Then Continue For
                    names.Add("[" & col.ColumnName & "] = @p" & cmd.Parameters.Count)
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, row(col))
                Next
                ' With nothing changed no SQL runs, and the row stays Modified.
                If names.Count = 0 Then Return
                Dim where As New List(Of String)
                For Each key As String In keyColumns
                    ' The key parameters are numbered after the SET parameters and use Original
                    ' values, so an edited key still finds the stored row. For example, SET [qty]
                    ' = @p0 WHERE [id] = @p1.
                    where.Add("[" & key & "] = @p" & cmd.Parameters.Count)
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, row(key, DataRowVersion.Original))
                Next
                cmd.CommandText = "UPDATE dbo." & ZTableName & " SET " & String.Join(", ", names) & " WHERE " & String.Join(" AND ", where)
            Else
                ' An Unchanged row has nothing to write.
                Return
            End If
            ' The write uses its own connection, which Using disposes afterwards.
            Using cn As SqlConnection = swglobals.OpenConnection()
                cmd.Connection = cn
                cmd.ExecuteNonQuery()
            End Using
            ' Once the write succeeds, AcceptChanges makes the current values the Original ones,
            ' so a later save sends only further edits. If ExecuteNonQuery throws, this line is
            ' not reached.
            row.AcceptChanges()
        End Sub
    End Class

End Namespace
