' Stands in for the ComponentOne Input controls (C1.Win.C1Input), which cannot be had here.
' Written from the way the screens call them: C1DateEdit is a text box holding a date (Value is a Date,
' or DBNull.Value when empty) with a drop-down calendar button; C1Button is a plain button.
Imports System.ComponentModel

Namespace C1.Win.C1Input

    <Flags>
    Public Enum DropDownControlButtonFlags
        None = 0
        DropDown = 1
    End Enum

    ''' The range of dates the date edit accepts.
    Public Class C1DateEditCalendar
        Public Property MinDate As Date = New Date(1753, 1, 1)
        Public Property MaxDate As Date = New Date(9998, 12, 31)
    End Class

    Public Class C1DateEdit
        Inherits TextBox
        Implements ISupportInitialize

        Private mValue As Object = DBNull.Value
        Private mShowing As Boolean
        Private mButtons As DropDownControlButtonFlags
        Private WithEvents btnDrop As New Button With {.Text = "v", .Dock = DockStyle.Right, .Width = 18, .TabStop = False, .Cursor = Cursors.Default}

        Public Sub New()
            Controls.Add(btnDrop)
            VisibleButtons = DropDownControlButtonFlags.DropDown
        End Sub

        Public ReadOnly Property Calendar As New C1DateEditCalendar

        ''' When True, clearing the text makes the value DBNull; when False an empty text is not taken and the last date stays.
        Public Property EmptyAsNull As Boolean

        Public Property VisibleButtons As DropDownControlButtonFlags
            Get
                Return mButtons
            End Get
            Set(value As DropDownControlButtonFlags)
                mButtons = value
                btnDrop.Visible = (value And DropDownControlButtonFlags.DropDown) <> 0
            End Set
        End Property

        ''' A Date, or DBNull.Value when empty. Setting Nothing or DBNull empties the control.
        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                    mValue = DBNull.Value
                Else
                    mValue = CDate(value)
                End If
                ShowValue()
            End Set
        End Property

        Public ReadOnly Property ValueIsDbNull As Boolean
            Get
                Return IsDBNull(mValue)
            End Get
        End Property

        Private Sub ShowValue()
            mShowing = True
            Text = If(IsDBNull(mValue), "", CDate(mValue).ToShortDateString())
            mShowing = False
        End Sub

        ''' Typed text becomes the value when it is a date within the calendar's range.
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not mShowing Then
                Dim d As Date
                If Text.Trim() = "" Then
                    If EmptyAsNull Then mValue = DBNull.Value
                ElseIf Date.TryParse(Text, d) AndAlso d >= Calendar.MinDate AndAlso d <= Calendar.MaxDate Then
                    mValue = d
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub

        ''' On leaving, the text shows the value taken (text that was not a date is put back).
        Protected Overrides Sub OnLeave(e As EventArgs)
            ShowValue()
            MyBase.OnLeave(e)
        End Sub

        Private Sub btnDrop_Click(sender As Object, e As EventArgs) Handles btnDrop.Click
            If [ReadOnly] OrElse Not Enabled Then Return
            Dim cal As New MonthCalendar With {.MinDate = Calendar.MinDate, .MaxDate = Calendar.MaxDate, .MaxSelectionCount = 1}
            If Not IsDBNull(mValue) Then cal.SetDate(CDate(mValue))
            Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
            drop.Items.Add(New ToolStripControlHost(cal) With {.Padding = Padding.Empty})
            AddHandler cal.DateSelected, Sub(s As Object, a As DateRangeEventArgs)
                                             Value = a.Start
                                             drop.Close()
                                         End Sub
            drop.Show(Me, New Point(0, Height))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1Button
        Inherits Button
    End Class

End Namespace
