Namespace Melralin.Solutions.swWindowControls

    ''' <summary>Colours a checked box or radio button: its ZCheckedColor, or red on a form with ColorCheckedControls.</summary>
    Friend Module CheckedColoring

        ''' <summary>
        ''' Keyed by control, it holds the ForeColor each box had before it was first coloured, so
        ''' unchecking can restore it.
        ''' </summary>
        Private ReadOnly normalColors As New Dictionary(Of ButtonBase, Color)

        Friend Sub ShowCheckedColor(ByVal c As ButtonBase, ByVal isChecked As Boolean, ByVal colorCode As Integer)
            Dim frm As swfrmStandard.swfrmStandard = TryCast(c.FindForm(), swfrmStandard.swfrmStandard)
            ' No colour is applied when the code is None (0) and the form is not an swfrmStandard
            ' with ColorCheckedControls set; in that case the ForeColor is left as it is and
            ' nothing is recorded.
            If colorCode = 0 AndAlso (frm Is Nothing OrElse Not frm.ColorCheckedControls) Then Return
            ' The colour is recorded only on the first call, so later calls restore the original
            ' colour and not red or green.
            If Not normalColors.ContainsKey(c) Then normalColors(c) = c.ForeColor
            If isChecked Then
                ' Only code 2 (Green) gives green; 1, any other non-zero code, or 0 on a
                ' ColorCheckedControls form gives red.
                c.ForeColor = If(colorCode = swCheckBox.CheckColors.Green, Color.Green, Color.Red)
            Else
                c.ForeColor = normalColors(c)
            End If
        End Sub

        ''' <summary>Whether a column value means "checked" (True, non-zero, "Y").</summary>
        Friend Function IsTrue(ByVal value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            ' Booleans are tested before IsNumeric, and numeric strings count too: "1" and 5 are
            ' true, "0" is false.
            If TypeOf value Is Boolean Then Return CBool(value)
            If IsNumeric(value) Then Return CDbl(value) <> 0
            ' The text is trimmed and compared without regard to case, so " y " and "TRUE" are
            ' true, while "N" and "" are false.
            Dim s As String = value.ToString().Trim()
            Return s.Equals("Y", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("True", StringComparison.OrdinalIgnoreCase)
        End Function
    End Module

    ''' <summary>
    ''' A check box bound to ZColumnName: checked writes ZSaveValue (unchecked ZDatabaseValue, or NULL when that is
    ''' empty); without a ZSaveValue it writes True/False (Y/N in a text column).
    ''' </summary>
    Public Class swCheckBox
        Inherits CheckBox

        Public Enum CheckColors
            None = 0
            Red = 1
            Green = 2
        End Enum

        Public Property ZCheckedColor As Integer
        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZDatabaseValue As String
        Public Property ZIsKey As Boolean
        Public Property ZSaveValue As String
        Public Property ZTableName As String

        Public Event ZBoundValueChanged As EventHandler

        Public Property ZBoundValue As Object
            Get
                ' Without a ZSaveValue the column gets a Boolean.
                If String.IsNullOrEmpty(ZSaveValue) Then Return Checked
                If Checked Then Return ZSaveValue
                ' When unchecked, ZDatabaseValue is written, or DBNull when it is empty.
                If String.IsNullOrEmpty(ZDatabaseValue) Then Return DBNull.Value
                Return ZDatabaseValue
            End Get
            Set(ByVal value As Object)
                If String.IsNullOrEmpty(ZSaveValue) Then
                    ' In this mode any column form IsTrue accepts works, such as True/False, 1/0
                    ' or Y/N.
                    Checked = IsTrue(value)
                Else
                    ' Nothing and DBNull convert to "", which never equals a non-empty ZSaveValue,
                    ' so NULL unchecks the box; with ZSaveValue "X", "x" checks it.
                    Checked = String.Equals(Convert.ToString(value), ZSaveValue, StringComparison.OrdinalIgnoreCase)
                End If
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            ' The colour is updated before the event is raised, so listeners see the control's
            ' final look.
            ShowCheckedColor(Me, Checked, ZCheckedColor)
            RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A radio button; the buttons of one container with the same ZColumnName share the column, each standing for
    ''' its ZDatabaseValue (else ZSaveValue, else its Text).
    ''' </summary>
    Public Class swRadioButton
        Inherits RadioButton

        ''' <summary>
        ''' Until bInitialized is set, OnCheckedChanged changes no colours, so buttons checked while
        ''' the form is loading keep their ForeColor.
        ''' </summary>
        Private _initialized As Boolean

        Public Property ZCheckedColor As Integer
        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZDatabaseValue As String
        Public Property ZFamily As Integer
        Public Property ZIsKey As Boolean
        Public Property ZSaveValue As String
        Public Property ZTableName As String

        Public Event ZBoundValueChanged As EventHandler

        ''' <summary>Once set, the button shows its checked colour.</summary>
        Public Property bInitialized As Boolean
            Get
                Return _initialized
            End Get
            Set(ByVal value As Boolean)
                _initialized = value
                ' Setting it to True colours the button at once for its current state; setting it
                ' to False leaves the colour unchanged.
                If value Then ShowCheckedColor(Me, Checked, ZCheckedColor)
            End Set
        End Property

        Private ReadOnly Property MyValue As String
            Get
                ' Precedence: ZDatabaseValue, then ZSaveValue, then the caption, so a button with
                ' neither setting stores its Text.
                If Not String.IsNullOrEmpty(ZDatabaseValue) Then Return ZDatabaseValue
                If Not String.IsNullOrEmpty(ZSaveValue) Then Return ZSaveValue
                Return Text
            End Get
        End Property

        Public Property ZBoundValue As Object
            Get
                If Checked Then Return MyValue
                If Parent IsNot Nothing Then
                    ' An unchecked button reports the value of whichever button in the same
                    ' container is checked for its column (names compared without regard to case),
                    ' so any button of the group gives the group's value, or DBNull when none is
                    ' checked.
                    For Each c As Control In Parent.Controls
                        Dim rb As swRadioButton = TryCast(c, swRadioButton)
                        If rb IsNot Nothing AndAlso rb.Checked AndAlso String.Equals(rb.ZColumnName, ZColumnName, StringComparison.OrdinalIgnoreCase) Then Return rb.MyValue
                    Next
                End If
                Return DBNull.Value
            End Get
            Set(ByVal value As Object)
                ' Each button checks itself only on a case-insensitive match, so the same value
                ' can be applied to every button of the group; a non-matching value, such as
                ' DBNull (which converts to ""), unchecks it.
                Checked = String.Equals(Convert.ToString(value), MyValue, StringComparison.OrdinalIgnoreCase)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If _initialized Then ShowCheckedColor(Me, Checked, ZCheckedColor)
            ' Only the button that becomes checked raises the event, so one change in the group is
            ' reported once and not also by the button that was cleared.
            If Checked Then RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
