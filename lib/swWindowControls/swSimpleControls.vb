Namespace Melralin.Solutions.swWindowControls

    Public Class swLabel
        Inherits Label
        Public Property ZControlId As Integer
    End Class

    Public Class swButtonGeneric
        Inherits Button
        Public Property ZControlId As Integer

        ''' <summary>The 64 x 64 strip button; the Designers leave out Size when it is this.</summary>
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                ' New buttons start at 64 x 64, and the Designer writes Size only when it differs
                ' from this.
                Return New Size(64, 64)
            End Get
        End Property
    End Class

    Public Class swButton
        Inherits Button
        Public Property ZControlId As Integer
    End Class

    Public Class swGroupBox
        Inherits GroupBox
    End Class

    Public Class swTabControl
        Inherits TabControl

        ''' <summary>Owner-drawn tabs (DrawMode OwnerDrawFixed) show their page's caption.</summary>
        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            ' WinForms calls this only when DrawMode is OwnerDrawFixed; the caption is drawn
            ' centred in the tab's bounds with the control's Font and ForeColor.
            MyBase.OnDrawItem(e)
            TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A list view; with ZAllowDelete the Delete key removes the selected rows.</summary>
    Public Class swListView
        Inherits ListView

        Public Property ZAllowDelete As Boolean

        Public Sub AddRow(ByVal item As ListViewItem)
            Items.Add(item)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If ZAllowDelete AndAlso e.KeyCode = Keys.Delete Then
                ' The selection is copied to a list first, because removing items changes
                ' SelectedItems during the loop.
                For Each item As ListViewItem In SelectedItems.Cast(Of ListViewItem)().ToList()
                    Items.Remove(item)
                Next
            End If
            ' The base handler still runs after the removal, so KeyDown subscribers also see the
            ' Delete key.
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>A text box bound by ZTableName/ZColumnName; the Z_Val_ settings are kept as the Designer gives them.</summary>
    Public Class swTextBox
        Inherits TextBox

        ''' <summary>
        ''' Both enums are only held by the Z_Val_ properties; nothing in this class acts on them.
        ''' </summary>
        Public Enum RegularExpressionModes
            None
            NoPattern
            Digits
            Standard
            NoRestrictions
            [Default]
            Simple_Text
            NoExpression
        End Enum

        Public Enum ValidationModes
            None
            LostFocus
            auto
            Ignore
            [Default]
            LOCALVALIDATION
            NameValue
        End Enum

        Public Property EnableSpellChecking As Boolean
        Public Property Z_Val_FieldReference As Object
        Public Property Z_Val_MaskEdit As String
        Public Property Z_Val_RegExPattern As RegularExpressionModes
        Public Property Z_Val_Required As Boolean
        Public Property Z_Val_ShowErrorIcon As Boolean
        Public Property Z_Val_ValidationMode As ValidationModes
        Public Property Z_Val_ValidText As Object
        Public Property ZColumnName As String
        Public Property ZControlId As Integer
        Public Property ZDataType As String
        Public Property ZIsKey As Boolean
        Public Property ZNotesMiscKey As Boolean
        Public Property ZScreenPartId As Integer
        Public Property ZTableName As String
    End Class

End Namespace
