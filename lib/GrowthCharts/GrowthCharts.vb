Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.IO

Namespace GrowthCharts

    ''' <summary>
    ''' Draws a CDC 2000 BMI-for-age or stature-for-age percentile chart (ages 2 to 20) with a patient's visits on it.
    ''' The reference figures are the LMS parameters in cdc2000_lms.csv (embedded resource): whole-year rows read
    ''' between by linear interpolation, recalled values rather than the CDC's own half-month file (see its header).
    ''' Visit heights are in inches for English units and in centimetres for metric; BMI is kg/m2 in both.
    ''' </summary>
    Public Class GrowthCharts

        Public Enum Sex
            NotSet = 0
            Male = 1
            Female = 2
        End Enum

        Public Enum Units
            English = 0
            Metric = 1
        End Enum

        Public Enum TypeofGraph
            BMI = 0
            Height = 1
        End Enum

        Public Enum PatientType
            Child = 0
        End Enum

        ''' <summary>What Validate returns; the caller shows any value other than None as its number.</summary>
        Public Enum Errors
            None = 0
            NoSex = 1
            NoBirthDate = 2
            NoVisits = 3
            AgeOutOfRange = 4
            MissingBMI = 5
            MissingHeight = 6
        End Enum

        Private Structure VisitData
            Dim VisitDate As Date
            Dim Bmi As Double
            Dim Height As Double
        End Structure

        Private Const MinMonths As Double = 24
        Private Const MaxMonths As Double = 240
        Private Shared ReadOnly Percentiles() As Integer = {5, 10, 25, 50, 75, 90, 95}
        Private Shared ReadOnly ZScores() As Double = {-1.6448536, -1.2815516, -0.6744898, 0, 0.6744898, 1.2815516, 1.6448536}
        Private Shared _lms As Dictionary(Of String, List(Of Double()))

        Private _visits As New List(Of VisitData)

        Public Property PatientName As String
        Public Property PatientSex As Sex
        Public Property PatientBirthDate As Date
        Public Property OfficeTitle As String
        Public Property TypeOfPatient As PatientType
        Public Property UnitsOfMeasure As Units
        Public Property GraphChoice As TypeofGraph

        ''' <summary>Adds one visit. Height is in the chosen units; weight is not charted (BMI already holds it).</summary>
        Public Sub AddVisitData(ByVal visitDate As Date, ByVal bmi As Double, ByVal height As Double, ByVal weight As Double)
            Dim v As New VisitData
            v.VisitDate = visitDate
            v.Bmi = bmi
            v.Height = height
            _visits.Add(v)
        End Sub

        ''' <summary>Checks that the chart can be drawn; returns an Errors value (None = 0 when it can).</summary>
        Public Function Validate() As Integer
            If PatientSex <> Sex.Male AndAlso PatientSex <> Sex.Female Then Return Errors.NoSex
            If PatientBirthDate = Date.MinValue OrElse PatientBirthDate > Date.Today Then Return Errors.NoBirthDate
            If _visits.Count = 0 Then Return Errors.NoVisits
            For Each v As VisitData In _visits
                Dim months As Double = AgeInMonths(v.VisitDate)
                If months < MinMonths OrElse months > MaxMonths Then Return Errors.AgeOutOfRange
                If GraphChoice = TypeofGraph.BMI AndAlso v.Bmi <= 0 Then Return Errors.MissingBMI
                If GraphChoice = TypeofGraph.Height AndAlso v.Height <= 0 Then Return Errors.MissingHeight
            Next
            Return Errors.None
        End Function

        ''' <summary>The chart as a new 850 x 1100 bitmap (a letter page at 100 dpi).</summary>
        Public ReadOnly Property DisplayImage As Bitmap
            Get
                Return DrawChart(850, 1100)
            End Get
        End Property

        Private Function AgeInMonths(ByVal onDate As Date) As Double
            Return (onDate - PatientBirthDate).TotalDays / (365.25 / 12)
        End Function

        ''' <summary>The patient's value for the chosen chart, in the units the axis shows.</summary>
        Private Function PatientValue(ByVal v As VisitData) As Double
            If GraphChoice = TypeofGraph.BMI Then Return v.Bmi
            Return v.Height
        End Function

        ''' <summary>The reference value at a percentile's z-score, in the units the axis shows.</summary>
        Private Function ReferenceValue(ByVal months As Double, ByVal z As Double) As Double
            Dim p() As Double = Lms(If(GraphChoice = TypeofGraph.BMI, "BMI", "Height"), If(PatientSex = Sex.Male, 1, 2), months)
            Dim value As Double
            If p(0) = 0 Then
                value = p(1) * Math.Exp(p(2) * z)
            Else
                value = p(1) * Math.Pow(1 + p(0) * p(2) * z, 1 / p(0))
            End If
            If GraphChoice = TypeofGraph.Height AndAlso UnitsOfMeasure = Units.English Then value = value / 2.54
            Return value
        End Function

        ''' <summary>L, M and S for a chart and sex at an age in months, interpolated linearly between table rows.</summary>
        Private Shared Function Lms(ByVal chart As String, ByVal sexCode As Integer, ByVal months As Double) As Double()
            Dim rows As List(Of Double()) = LmsTable()(chart & "," & sexCode.ToString)
            months = Math.Max(rows(0)(0), Math.Min(rows(rows.Count - 1)(0), months))
            Dim i As Integer = 0
            Do While i < rows.Count - 2 AndAlso rows(i + 1)(0) < months
                i += 1
            Loop
            Dim a() As Double = rows(i)
            Dim b() As Double = rows(i + 1)
            Dim t As Double = (months - a(0)) / (b(0) - a(0))
            Return New Double() {a(1) + t * (b(1) - a(1)), a(2) + t * (b(2) - a(2)), a(3) + t * (b(3) - a(3))}
        End Function

        ''' <summary>Reads cdc2000_lms.csv from the assembly once: key "chart,sex", rows {agemos, L, M, S}.</summary>
        Private Shared Function LmsTable() As Dictionary(Of String, List(Of Double()))
            If _lms IsNot Nothing Then Return _lms
            Dim table As New Dictionary(Of String, List(Of Double()))
            Using s As Stream = GetType(GrowthCharts).Assembly.GetManifestResourceStream("GrowthCharts.cdc2000_lms.csv")
                Using r As New StreamReader(s)
                    Do While Not r.EndOfStream
                        Dim line As String = r.ReadLine().Trim()
                        If line = "" OrElse line.StartsWith("#") OrElse line.StartsWith("chart,") Then Continue Do
                        Dim f() As String = line.Split(","c)
                        Dim key As String = f(0) & "," & f(1)
                        If Not table.ContainsKey(key) Then table(key) = New List(Of Double())
                        table(key).Add(New Double() {Double.Parse(f(2), CultureInfo.InvariantCulture), Double.Parse(f(3), CultureInfo.InvariantCulture), Double.Parse(f(4), CultureInfo.InvariantCulture), Double.Parse(f(5), CultureInfo.InvariantCulture)})
                    Loop
                End Using
            End Using
            _lms = table
            Return _lms
        End Function

        Private Function DrawChart(ByVal width As Integer, ByVal height As Integer) As Bitmap
            Dim isBmi As Boolean = (GraphChoice = TypeofGraph.BMI)
            Dim unitText As String = If(isBmi, "kg/m²", If(UnitsOfMeasure = Units.English, "in", "cm"))
            Dim yStep As Double = If(isBmi, 2, If(UnitsOfMeasure = Units.English, 4, 10))

            ' The value range covers the 5th to 95th curves and every visit that falls on the chart.
            Dim lo As Double = Double.MaxValue, hi As Double = Double.MinValue
            For m As Double = MinMonths To MaxMonths Step 6
                lo = Math.Min(lo, ReferenceValue(m, ZScores(0)))
                hi = Math.Max(hi, ReferenceValue(m, ZScores(ZScores.Length - 1)))
            Next
            For Each v As VisitData In _visits
                Dim age As Double = AgeInMonths(v.VisitDate)
                If age >= MinMonths AndAlso age <= MaxMonths AndAlso PatientValue(v) > 0 Then
                    lo = Math.Min(lo, PatientValue(v))
                    hi = Math.Max(hi, PatientValue(v))
                End If
            Next
            Dim yMin As Double = Math.Floor(lo / yStep) * yStep
            Dim yMax As Double = Math.Ceiling(hi / yStep) * yStep

            Dim plot As New Rectangle(90, 150, width - 90 - 70, height - 150 - 110)
            Dim px = Function(months As Double) CSng(plot.Left + (months - MinMonths) / (MaxMonths - MinMonths) * plot.Width)
            Dim py = Function(value As Double) CSng(plot.Bottom - (value - yMin) / (yMax - yMin) * plot.Height)

            Dim bmp As New Bitmap(width, height)
            ' A letter page at 100 dpi; Mono leaves a new bitmap's resolution at 0, which the viewer cannot copy.
            bmp.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(bmp),
                  fTitle As New Font(FontFamily.GenericSansSerif, 16, FontStyle.Bold, GraphicsUnit.Pixel),
                  fText As New Font(FontFamily.GenericSansSerif, 13, FontStyle.Regular, GraphicsUnit.Pixel),
                  fSmall As New Font(FontFamily.GenericSansSerif, 11, FontStyle.Regular, GraphicsUnit.Pixel),
                  gridPen As New Pen(Color.Gainsboro), axisPen As New Pen(Color.Black, 1.5F),
                  curvePen As New Pen(Color.SteelBlue, 1.5F), medianPen As New Pen(Color.SteelBlue, 2.5F),
                  patientPen As New Pen(Color.Firebrick, 2)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                g.Clear(Color.White)
                Dim center As New StringFormat With {.Alignment = StringAlignment.Center}
                Dim right As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}

                ' Title: office, patient, chart.
                Dim sexText As String = If(PatientSex = Sex.Male, "Boys", "Girls")
                Dim chartName As String = If(isBmi, "Body mass index-for-age percentiles", "Stature-for-age percentiles") & ": " & sexText & ", 2 to 20 years"
                g.DrawString(OfficeTitle & "", fTitle, Brushes.Black, width / 2.0F, 20, center)
                g.DrawString(PatientName & "    Born " & PatientBirthDate.ToShortDateString, fText, Brushes.Black, width / 2.0F, 50, center)
                g.DrawString(chartName, fTitle, Brushes.Black, width / 2.0F, 80, center)

                ' Grid and axes: a line each year, and each step of the value axis.
                For year As Integer = 2 To 20
                    Dim x As Single = px(year * 12)
                    g.DrawLine(gridPen, x, plot.Top, x, plot.Bottom)
                    g.DrawString(year.ToString, fText, Brushes.Black, x, plot.Bottom + 6, center)
                Next
                Dim yv As Double = yMin
                Do While yv <= yMax + yStep / 1000
                    Dim y As Single = py(yv)
                    g.DrawLine(gridPen, plot.Left, y, plot.Right, y)
                    g.DrawString(yv.ToString("0"), fText, Brushes.Black, plot.Left - 6, y, right)
                    yv += yStep
                Loop
                g.DrawRectangle(axisPen, plot)
                g.DrawString("Age (years)", fText, Brushes.Black, plot.Left + plot.Width / 2.0F, plot.Bottom + 28, center)
                Dim axisName As String = If(isBmi, "BMI", "Stature") & " (" & unitText & ")"
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(25, plot.Top + plot.Height / 2.0F)
                g.RotateTransform(-90)
                g.DrawString(axisName, fText, Brushes.Black, 0, 0, center)
                g.Restore(state)

                ' Percentile curves, sampled each month, named at the right end.
                For i As Integer = 0 To Percentiles.Length - 1
                    Dim pts As New List(Of PointF)
                    For m As Double = MinMonths To MaxMonths
                        pts.Add(New PointF(px(m), py(ReferenceValue(m, ZScores(i)))))
                    Next
                    g.DrawLines(If(Percentiles(i) = 50, medianPen, curvePen), pts.ToArray)
                    g.DrawString(Percentiles(i).ToString, fSmall, Brushes.SteelBlue, plot.Right + 4, pts(pts.Count - 1).Y - 7)
                Next

                ' The patient's visits, in date order, joined by a line.
                Dim points As New List(Of PointF)
                For Each v As VisitData In _visits.OrderBy(Function(d) d.VisitDate)
                    Dim age As Double = AgeInMonths(v.VisitDate)
                    If age >= MinMonths AndAlso age <= MaxMonths AndAlso PatientValue(v) > 0 Then points.Add(New PointF(px(age), py(PatientValue(v))))
                Next
                If points.Count > 1 Then g.DrawLines(patientPen, points.ToArray)
                For Each p As PointF In points
                    g.FillEllipse(Brushes.Firebrick, p.X - 4, p.Y - 4, 8, 8)
                Next

                g.DrawString("Source: CDC 2000 growth charts (LMS method). Curves: 5th, 10th, 25th, 50th, 75th, 90th, 95th percentiles.", fSmall, Brushes.DimGray, plot.Left, height - 40)
            End Using
            Return bmp
        End Function

    End Class

End Namespace
