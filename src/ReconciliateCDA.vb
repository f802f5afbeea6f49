' Form that holds the XML given to its constructor and lets the user open separate merge windows
' for medications, medication allergies and problems. Each merge window is built from that same
' XML and centered with CenterWindowInTab.
Imports Melralin.SchedulerShared.SchedulerColors
Imports melralin.solutions.globals

Public Class ReconciliateCDA
    ''' <summary>
    ''' Set once in the constructor and passed unchanged to every merge form.
    ''' </summary>
    Dim _xml As String = ""
    Public Sub New(ByVal xml As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        _xml = xml
    End Sub
    Private Sub btnMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMed.Click
        Dim frmMed As MergeMedicationsCCDA = New MergeMedicationsCCDA(_xml)
        ' Show keeps this form usable, and each click creates a new instance, so repeated clicks
        ' open several merge windows at once.
        CenterWindowInTab(frmMed)
        frmMed.Show()
    End Sub

    Private Sub btnMedAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMedAll.Click
        Dim frmMed As MergeMedicationAllergiesCCDA = New MergeMedicationAllergiesCCDA(_xml)
        CenterWindowInTab(frmMed)
        frmMed.Show()
    End Sub

    Private Sub btnProblems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProblems.Click
        Dim frmMed As MergeProblemsCCDA = New MergeProblemsCCDA(_xml)
        CenterWindowInTab(frmMed)
        frmMed.Show()
    End Sub

    Private Sub btnLabResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLabResults.Click

    End Sub

    Private Sub IncorporateCDAandCDR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
