Namespace Melralin.Solutions.swWindowControls

    ''' <summary>
    ''' A date picker bound to ZColumnName: with ShowCheckBox an unticked box is NULL and shows blank. After
    ''' loading (bInitializing or bStayFalse turned off) a changed date ticks the box.
    ''' </summary>
    Public Class swDateTimePicker
        Inherits DateTimePicker

        Private _blank As Boolean
        Private _format As DateTimePickerFormat
        Private _customFormat As String
        Private _lastValue As Date

        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZIsKey As Boolean
        Public Property ZTableName As String
        Public Property bInitializing As Boolean = True
        Public Property bStayFalse As Boolean = True
        Public Property bSkipValueChangedFormating As Boolean

        Public Event ZBoundValueChanged As EventHandler

        Public Property ZBoundValue As Object
            Get
                If ShowCheckBox AndAlso Not Checked Then Return DBNull.Value
                Return Value
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    If ShowCheckBox Then Checked = False
                Else
                    Value = CDate(v)
                    If ShowCheckBox Then Checked = True
                End If
                ShowBlankWhenUnchecked()
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            Dim dateChanged As Boolean = (Value <> _lastValue)
            _lastValue = Value
            If dateChanged AndAlso ShowCheckBox AndAlso Not Checked AndAlso Not (bInitializing AndAlso bStayFalse) Then Checked = True
            ShowBlankWhenUnchecked()
            MyBase.OnValueChanged(e)
            RaiseEvent ZBoundValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowBlankWhenUnchecked()
            If bSkipValueChangedFormating OrElse Not ShowCheckBox Then Return
            If Not Checked AndAlso Not _blank Then
                _format = Format
                _customFormat = CustomFormat
                _blank = True
                Format = DateTimePickerFormat.Custom
                CustomFormat = " "
            ElseIf Checked AndAlso _blank Then
                _blank = False
                CustomFormat = _customFormat
                Format = _format
            End If
        End Sub
    End Class

End Namespace
