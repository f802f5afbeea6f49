Namespace swClinicalDecisions

    ''' <summary>Lists the clinical-decision alerts that fired for the patient (the messages RunClinicalDecisions returns).</summary>
    Public Class ClinicalDecisionsViewer
        Inherits Form

        ''' <summary>
        ''' Public so code outside the form can read or change the listed alerts after construction.
        ''' </summary>
        Public ReadOnly lstAlerts As New ListBox
        Private ReadOnly btnClose As New Button

        Public Sub New(ByVal alerts As ArrayList)
            Me.Text = "Clinical Decision Support"
            Me.ClientSize = New Size(520, 260)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            lstAlerts.SetBounds(8, 8, 504, 208)
            lstAlerts.HorizontalScrollbar = True
            ' Each alert is added as the object itself, so the ListBox shows its ToString text; a
            ' Nothing list makes For Each throw a NullReferenceException.
            For Each alert As Object In alerts
                lstAlerts.Items.Add(alert)
            Next
            btnClose.Text = "Close"
            btnClose.SetBounds(432, 224, 80, 28)
            AddHandler btnClose.Click, Sub() Me.Close()
            Me.Controls.Add(lstAlerts)
            Me.Controls.Add(btnClose)
            ' With CancelButton set, pressing Escape clicks Close, which runs the same handler
            ' that closes the form.
            Me.CancelButton = btnClose
        End Sub
    End Class

End Namespace

Namespace Melralin.Solutions.swClinicalDecisions

    ''' <summary>The same viewer under the name some screens use.</summary>
    Public Class ClinicalDecisionsViewer
        Inherits Global.swClinicalDecisions.ClinicalDecisionsViewer

        Public Sub New(ByVal alerts As ArrayList)
            ' The alerts pass straight to the base constructor, so both names build the same
            ' dialog.
            MyBase.New(alerts)
        End Sub
    End Class

End Namespace
