Namespace Melralin.Solutions.swWindowControls

    ''' <summary>
    ''' A date picker bound to ZColumnName: with ShowCheckBox an unticked box is NULL and shows blank (unless
    ''' bSkipValueChangedFormating). Once bInitializing or bStayFalse is turned off, a changed date ticks the box.
    ''' </summary>
    Public Class swDateTimePicker
        Inherits DateTimePicker

        ''' <summary>
        ''' While _blank is True, the picker shows a single-space custom format, and _format and
        ''' _customFormat hold the format to restore.
        ''' </summary>
        Private _blank As Boolean
        Private _format As DateTimePickerFormat
        Private _customFormat As String
        ''' <summary>
        ''' The last date and tick state that were seen, used to tell a real change from a repeated
        ''' notification.
        ''' </summary>
        Private _lastValue As Date
        Private _lastChecked As Boolean

        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZIsKey As Boolean
        Public Property ZTableName As String
        ''' <summary>
        ''' Both start True; a changed date ticks the box only after either one is set to False.
        ''' </summary>
        Public Property bInitializing As Boolean = True
        Public Property bStayFalse As Boolean = True
        Public Property bSkipValueChangedFormating As Boolean

        Public Event ZBoundValueChanged As EventHandler

        Public Property ZBoundValue As Object
            Get
                ' An unticked box stands for NULL, whatever date Value still holds.
                If ShowCheckBox AndAlso Not Checked Then Return DBNull.Value
                Return Value
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    ' Without a check box, NULL leaves the shown date unchanged.
                    If ShowCheckBox Then Checked = False
                Else
                    ' CDate throws for values that are not dates; setting Value runs
                    ' OnValueChanged, which may tick the box before the next line does.
                    Value = CDate(v)
                    If ShowCheckBox Then Checked = True
                End If
                ShowBlankWhenUnchecked()
            End Set
        End Property

        ''' <summary>Ticking or clearing the box updates the bound value too (the runtime may not raise ValueChanged for it).</summary>
        Public Shadows Property Checked As Boolean
            Get
                Return MyBase.Checked
            End Get
            Set(ByVal value As Boolean)
                MyBase.Checked = value
                CheckedMayHaveChanged()
            End Set
        End Property

        Private Sub CheckedMayHaveChanged()
            ' The mouse, the keyboard and the Checked setter all come here, and the guard raises
            ' the event only when the tick really changed.
            If MyBase.Checked = _lastChecked Then Return
            _lastChecked = MyBase.Checked
            ShowBlankWhenUnchecked()
            RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            CheckedMayHaveChanged()
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            CheckedMayHaveChanged()
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            ' Example: with bInitializing True and bStayFalse True, loading a date leaves the box
            ' unticked; once either is False, picking a new date on an unticked box ticks it.
            Dim dateChanged As Boolean = (Value <> _lastValue)
            _lastValue = Value
            If dateChanged AndAlso ShowCheckBox AndAlso Not MyBase.Checked AndAlso Not (bInitializing AndAlso bStayFalse) Then MyBase.Checked = True
            ' Syncing here keeps the mouse and key handlers from reporting the same change a
            ' second time.
            _lastChecked = MyBase.Checked
            ShowBlankWhenUnchecked()
            ' The base ValueChanged handlers run before ZBoundValueChanged is raised.
            MyBase.OnValueChanged(e)
            RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowBlankWhenUnchecked()
            If bSkipValueChangedFormating OrElse Not ShowCheckBox Then Return
            ' The flag makes sure the real format is saved only once, so a second blanking does
            ' not overwrite it with " ".
            If Not MyBase.Checked AndAlso Not _blank Then
                _format = Format
                _customFormat = CustomFormat
                _blank = True
                Format = DateTimePickerFormat.Custom
                CustomFormat = " "
            ElseIf MyBase.Checked AndAlso _blank Then
                _blank = False
                ' CustomFormat is restored before Format, so the saved pattern is already in place
                ' when Custom comes back into effect.
                CustomFormat = _customFormat
                Format = _format
            End If
        End Sub
    End Class

End Namespace
