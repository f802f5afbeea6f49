' Click handlers for the date pickers on the vaccination edit form. Three buttons flip a picker
' between read-only and editable, and the rest each assign Nothing to one picker's Value. Every
' handler touches exactly one control, and the handlers share no state beyond the controls
' themselves.
Imports System.Data.SqlClient
Imports Melralin.SchedulerShared.SchedulerColors

Partial Public Class PatientVaccinationsEdit
    Inherits swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Each click flips dtpPresentedDT's ReadOnly. The two branches cover both Boolean values, so a
    ''' second click restores the first setting, whatever the "turn on" comment says.
    ''' </summary>
    Private Sub SwButtonGeneric2_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric2.Click
        ' turn on edit box
        If dtpPresentedDT.ReadOnly = True Then
            dtpPresentedDT.ReadOnly = False
        ElseIf dtpPresentedDT.ReadOnly = False Then
            dtpPresentedDT.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for dtpPubEffctDt; SwButtonGeneric8 below clears that picker's value.
    ''' </summary>
    Private Sub SwButtonGeneric6_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric6.Click
        ' turn on edit box
        If dtpPubEffctDt.ReadOnly = True Then
            dtpPubEffctDt.ReadOnly = False
        ElseIf dtpPubEffctDt.ReadOnly = False Then
            dtpPubEffctDt.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for dtpRegStatDt; SwButtonGeneric9 below clears that picker's value.
    ''' </summary>
    Private Sub SwButtonGeneric7_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric7.Click
        ' turn on edit box
        If dtpRegStatDt.ReadOnly = True Then
            dtpRegStatDt.ReadOnly = False
        ElseIf dtpRegStatDt.ReadOnly = False Then
            dtpRegStatDt.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Each clear handler below sets only Value and leaves ReadOnly as the toggles left it.
    ''' </summary>
    Private Sub SwButtonGeneric11_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric11.Click
        dtpStart.Value = Nothing
    End Sub

    Private Sub SwButtonGeneric10_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric10.Click
        dtpEnd.Value = Nothing
    End Sub

    Private Sub SwButtonGeneric8_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric8.Click
        dtpPubEffctDt.Value = Nothing
    End Sub

    Private Sub SwButtonGeneric9_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric9.Click
        dtpRegStatDt.Value = Nothing
    End Sub

    Private Sub SwButtonGeneric12_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric12.Click
        dtpExpDate.Value = Nothing
    End Sub
    Private Sub SwButtonGeneric14_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric14.Click
        dtpPublishedDT.Value = Nothing
    End Sub

    ''' <summary>
    ''' dtpPresentedDT has both a clear (here) and a toggle (SwButtonGeneric2); dtpPublishedDT above
    ''' has only a clear.
    ''' </summary>
    Private Sub SwButtonGeneric13_Click(sender As Object, e As System.EventArgs) Handles SwButtonGeneric13.Click
        dtpPresentedDT.Value = Nothing
    End Sub
    ''' <summary>
    ''' Declares a delegate type with no parameters and no return value; any Sub of that shape can
    ''' be bound to it.
    ''' </summary>
    Public Delegate Sub updateVaccinationsEventHandler()

End Class
