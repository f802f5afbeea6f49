Imports System.Data.SqlClient
Imports melralin.solutions.globals

Namespace Melralin.Solutions.swWindowControls

    ''' <summary>
    ''' A combo box whose list is the SELECT stored for ZComboBoxId in dbo.combo_box_lists (first column the
    ''' item's id, second its text; @PatientId is the current patient). Items keep their id: SelectedValue
    ''' gives it, Text the shown text.
    ''' </summary>
    Public Class swComboBox
        Inherits ComboBox

        Public Property ZColumnName As String
        Public Property ZComboBoxId As Integer
        Public Property ZControlId As Integer
        Public Property ZDataType As String
        Public Property ZIsKey As Boolean
        Public Property ZTableName As String

        ''' <summary>Raised when ZBoundValue changes (the base form binds ZBoundValue to the column).</summary>
        Public Event ZBoundValueChanged As EventHandler

        ''' <summary>One entry of the list: its id and the text shown.</summary>
        Public Class Item
            Public ReadOnly Value As Object
            Public ReadOnly Text As String

            Public Sub New(ByVal value As Object, ByVal text As String)
                Me.Value = value
                Me.Text = text
            End Sub

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>Lists the program reloaded for the current record (ReLoadPatientLabs...), by combo id: they stand in for the stored list.</summary>
        Public Shared ReadOnly ReloadedLists As New Dictionary(Of Integer, List(Of Item))

        ''' <summary>Replaces the items with the rows of the list ZComboBoxId; without such a list the items stay.</summary>
        Public Sub LoadComboBox()
            If ReloadedLists.ContainsKey(ZComboBoxId) Then
                Items.Clear()
                Items.AddRange(ReloadedLists(ZComboBoxId).ToArray())
                Return
            End If
            Using cn As SqlConnection = swglobals.OpenConnection()
                Dim cmd As New SqlCommand("SELECT list_sql FROM dbo.combo_box_lists WHERE combo_box_id = @combo_box_id", cn)
                cmd.Parameters.AddWithValue("@combo_box_id", ZComboBoxId)
                Dim listSql As Object = cmd.ExecuteScalar()
                If listSql Is Nothing OrElse IsDBNull(listSql) Then Return

                cmd = New SqlCommand(CStr(listSql), cn)
                If CStr(listSql).IndexOf("@PatientId", StringComparison.OrdinalIgnoreCase) >= 0 Then
                    cmd.Parameters.AddWithValue("@PatientId", swglobals.gnCurrentPatientId)
                End If
                Dim rows As List(Of Item) = ReadItems(cmd)
                BeginUpdate()
                Items.Clear()
                Items.AddRange(rows.ToArray())
                EndUpdate()
            End Using
        End Sub

        ''' <summary>The items a list query gives: its first column the value, its second (else the first) the text.</summary>
        Public Shared Function ReadItems(ByVal cmd As SqlCommand) As List(Of Item)
            Dim rows As New List(Of Item)
            Using rdr As SqlDataReader = cmd.ExecuteReader()
                Dim textCol As Integer = Math.Min(1, rdr.FieldCount - 1)
                While rdr.Read()
                    rows.Add(New Item(rdr(0), If(rdr.IsDBNull(textCol), "", rdr(textCol).ToString())))
                End While
            End Using
            Return rows
        End Function

        ''' <summary>Empties the list and its text, then loads it again.</summary>
        Public Sub LoadComboBoxClearAllFirst()
            Items.Clear()
            Text = ""
            LoadComboBox()
        End Sub

        Public Sub AddItem(ByVal id As Integer, ByVal text As String)
            Items.Add(New Item(id, text))
        End Sub

        Public Sub AddItemString(ByVal value As String, ByVal text As String)
            Items.Add(New Item(value, text))
        End Sub

        ''' <summary>The id of the selected item (a plain string item is its own value); setting it selects the item with that id.</summary>
        Public Shadows Property SelectedValue As Object
            Get
                Return ValueOf(SelectedItem)
            End Get
            Set(ByVal value As Object)
                SelectedIndex = IndexOfValue(value)
            End Set
        End Property

        ''' <summary>The value written to the bound column: the selected id, typed text (editable styles) or DBNull.</summary>
        Public Property ZBoundValue As Object
            Get
                If SelectedIndex >= 0 Then Return ValueOf(SelectedItem)
                If DropDownStyle <> ComboBoxStyle.DropDownList AndAlso Text <> "" Then Return Text
                Return DBNull.Value
            End Get
            Set(ByVal value As Object)
                Dim index As Integer = IndexOfValue(value)
                SelectedIndex = index
                If index < 0 AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then
                    Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
                End If
            End Set
        End Property

        Private Shared Function ValueOf(ByVal entry As Object) As Object
            If TypeOf entry Is Item Then Return CType(entry, Item).Value
            Return entry
        End Function

        Private Function IndexOfValue(ByVal value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            For i As Integer = 0 To Items.Count - 1
                If String.Equals(Convert.ToString(ValueOf(Items(i))), value.ToString(), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If DropDownStyle <> ComboBoxStyle.DropDownList Then RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
