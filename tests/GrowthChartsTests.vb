Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

Public Class GrowthChartsTests

    Public Sub New()
        TestSupport.StartDatabase()
        ' Each test starts in the mode where gPMPVersion is False and no case is current; tests
        ' that need English units set the flag themselves before building the form.
        swglobals.gPMPVersion = False
        swglobals.gnCurrentCaseId = 0
    End Sub

    ''' <summary>A child born on the date, with one case at office 1 and a visit with vitals for each row (date, feet, inches, bmi, weight).</summary>
    Private Shared Function NewChild(sex As String, born As Date, ParamArray visits()() As Object) As Integer
        ' Ids are max+1 per table, so repeated calls on one database never collide; on an empty
        ' table isnull makes the first id 1.
        Dim pid As Integer = CInt(TestSupport.Scalar("select isnull(max(patient_id), 0) + 1 from patient"))
        Dim caseId As Integer = CInt(TestSupport.Scalar("select isnull(max(case_id), 0) + 1 from cases"))
        TestSupport.Exec("insert into patient (patient_id, first_name, last_name, sex, date_of_birth) values (@p0, 'Kim', 'Grows', @p1, @p2)", pid, sex, born)
        ' The case description 'Growth check' is the text that the case combo's entry is expected
        ' to start with.
        TestSupport.Exec("insert into cases (case_id, patient_id, case_type_id, office_id, case_description) values (@p0, @p1, 3, 1, 'Growth check')", caseId, pid)
        ' Each visit row is {date, feet, inches, bmi, weight}; inches may be Nothing, and in the
        ' non-English tests the height goes in the feet slot alone.
        For Each v As Object() In visits
            Dim vid As Integer = CInt(TestSupport.Scalar("select isnull(max(visit_id), 0) + 1 from visits"))
            TestSupport.Exec("insert into visits (visit_id, patient_id, case_id, visit_date, visit_type_id) values (@p0, @p1, @p2, @p3, 1)", vid, pid, caseId, v(0))
            TestSupport.Exec("insert into phy_exam_vital_men_post (visit_id, vital_height_feet, vital_height_inches, vital_bmi_score, vital_weight) values (@p0, @p1, @p2, @p3, @p4)", vid, v(1), v(2), v(3), v(4))
        Next
        ' GrowthCharting is built without arguments, so the child has to be made the current
        ' patient here.
        swglobals.gnCurrentPatientId = pid
        Return pid
    End Function

    ''' <summary>Clicks Display Chart; returns the chart window it opened (or Nothing) and the messages shown.</summary>
    Private Shared Function Display(frm As GrowthCharting, ByRef messages As List(Of String)) As GrowthChartingImage
        ' The messages are collected while the button is clicked, and the chart window is looked
        ' for afterwards.
        messages = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbDisplay").PerformClick())
        ' LastOrDefault gives Nothing when no chart window opened, which the no-chart test relies
        ' on.
        Return Application.OpenForms.OfType(Of GrowthChartingImage)().LastOrDefault()
    End Function

    <Fact>
    Public Sub CaseAndVisitsListedWithHeightInInches()
        swglobals.gPMPVersion = True
        ' These are eighteen weekly dates after the second visit, making twenty visits in all.
        Dim later = Enumerable.Range(1, 18).Select(Function(i) #7/1/2021#.AddDays(7 * i))
        NewChild("Male", #6/15/2010#, New Object()() {New Object() {#6/20/2019#, 4, 6.5, 16.8, 70}, New Object() {#7/1/2021#, 4, 11, 18.5, 92}}.Concat(later.Select(Function(d) New Object() {d, 5, Nothing, 19, 100})).ToArray())
        Using frm As New GrowthCharting()
            frm.Show()
            Assert.StartsWith("Growth check,  First Visit: ", Ctl(Of ComboBox)(frm, "cmbCase").Text)
            Dim rows = Ctl(Of ListView)(frm, "lvVisits").Items.Cast(Of ListViewItem)().ToList()
            ' The height column is in inches: 4 ft 6.5 in gives 4×12+6.5 = 54.5, and 4 ft 11 in
            ' gives 59; column 4 is BMI and column 5 is weight.
            Assert.Equal({"54.5|16.8|70", "59|18.5|92"}, rows.Take(2).Select(Function(r) r.SubItems(3).Text & "|" & r.SubItems(4).Text & "|" & r.SubItems(5).Text))
            ' Column 1 holds the visit dates, and the weekly visits follow the first two in date
            ' order.
            Assert.Equal(later.Select(Function(d) d.ToShortDateString()), rows.Skip(2).Select(Function(r) r.SubItems(1).Text))
            ' Feet with no inches in English units: 5 ft is 60 in.
            Assert.True(rows.Skip(2).All(Function(r) r.SubItems(3).Text = "60"))
            ' Every listed visit starts out checked, so Display uses all of them unless the user
            ' clears some.
            Assert.True(rows.All(Function(r) r.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub StatureChartInEnglishUnitsOpensLarge()
        NewChild("Female", #3/1/2012#, {#3/2/2020#, 4, 3, 15.2, 56}, {#3/1/2021#, 4, 5, 16.5, 66})
        ' The flag only has to be set before the form is built; setting it after NewChild works as
        ' well as setting it before.
        swglobals.gPMPVersion = True
        Using frm As New GrowthCharting()
            frm.Show()
            Ctl(Of RadioButton)(frm, "rbStature").Checked = True
            Dim messages As List(Of String) = Nothing
            Using chart = Display(frm, messages)
                Assert.Empty(messages)
                ' The image is scaled by min(600/850, 560/1100) = 560/1100 ≈ 0.509, so the height
                ' limit wins and the width becomes 850×0.509 ≈ 433.
                Dim pic = Ctl(Of PictureBox)(chart, "picChart")
                ' The 850 x 1100 chart fitted into the 600 x 560 box.
                Assert.Equal(New Size(433, 560), pic.Image.Size)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BmiChartPrintsOnePage()
        ' With gPMPVersion left False, the height is given as one value with no inches.
        NewChild("Female", #3/1/2012#, {#3/2/2020#, 129.5, Nothing, 15.2, 25.5})
        Using frm As New GrowthCharting()
            frm.Show()
            Dim messages As List(Of String) = Nothing
            Using chart = Display(frm, messages)
                ' PrintDocument1 is a non-public instance property, so it is read by reflection; a
                ' PreviewPrintController makes printing render pages to images that the test can
                ' inspect.
                Dim doc = CType(chart.GetType().GetProperty("PrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(chart), PrintDocument)
                Dim preview As New PreviewPrintController()
                doc.PrintController = preview
                ' AnswerDialogs dismisses any dialog that the print click opens.
                TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(chart, "pbPrint").PerformClick())
                Dim pages = preview.GetPreviewPageInfo()
                Assert.Single(pages)
                ' The page holds the 800 x 1035 print copy at its origin, and nothing below it.
                Dim page = CType(pages(0).Image, Bitmap)
                ' inked counts pixel rows from top up to bottom−1 in which any of the first 800
                ' pixels has brightness below 0.5.
                Dim inked = Function(top As Integer, bottom As Integer) Enumerable.Range(top, bottom - top).Count(Function(y) Enumerable.Range(0, 800).Any(Function(x) page.GetPixel(x, y).GetBrightness() < 0.5))
                ' More than 500 of the 1035 rows of the print copy carry ink, and the rows below
                ' it carry none.
                Assert.True(inked(0, 1035) > 500)
                Assert.Equal(0, inked(1036, page.Height))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NoChartWithoutVisitsOrUnderTwo()
        ' The child's single visit falls before the child turns two.
        NewChild("Male", #1/1/2019#, {#6/1/2020#, 80, Nothing, 17, 11})
        Using frm As New GrowthCharting()
            frm.Show()
            Dim messages As List(Of String) = Nothing
            Assert.Null(Display(frm, messages))
            ' With one visit checked, the refusal is code 4, the under-two case.
            Assert.Equal({"Validation Error: 4"}, messages)
            ' Clearing the selection leaves no visit checked, and the refusal becomes code 3.
            Ctl(Of Button)(frm, "pbClearSelected").PerformClick()
            Assert.Null(Display(frm, messages))
            Assert.Equal({"Validation Error: 3"}, messages)
        End Using
    End Sub

End Class
