' Lists the current patient's incorporated documents from patient_incorporated_data in a grid and
' lets the user reconcile, remove or view the selected row. The constructor fills the grid through
' Populate, and removal calls it again to refresh. Viewing a row whose type is neither CCDA nor
' CCD writes a temporary XML copy beside the source file, with a stylesheet instruction added and
' the stylesheet template copied into that folder if absent. The temporary path is kept in
' viewingTmp so the next view and form closing can delete it. CCDA and CCD rows open ViewCCDA
' instead, and only CCDA rows can be reconciled.
Imports C1.Win.C1FlexGrid.Util
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports C1.Win.C1Input.Util
Imports System.Xml
Imports System.Xml.Xsl
Imports System.Xml.XPath
Imports System.Security.Cryptography
Imports System.Text
Imports Melralin.Solutions.chirowrite.officeactivities
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Public Class ViewIncorporatedFiles

    Sub New()

        InitializeComponent()
        Populate()

    End Sub

    Private Sub btnRecon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecon.Click

        ' Row 0 is the header row Populate keeps, so only a selected data row proceeds; otherwise
        ' the click does nothing.
        If fgIncorporated.Row > 0 Then
            If fgIncorporated(fgIncorporated.Row, "type") = "CCDA" Then
                ' The reconcile form receives the stored document_file text held in the "xml"
                ' column, not a file path.
                Dim myfrm As New ReconciliateCDA(fgIncorporated(fgIncorporated.Row, "xml"))
                CenterWindowInTab(myfrm)
                myfrm.Show()
            Else
                MessageBox.Show("File is not a CCDA.")
            End If
        End If

    End Sub

    Private Sub Populate()

        Dim sSQL As String
        Dim oData As SqlClient.SqlDataReader
        Dim rData As C1.Win.C1FlexGrid.Row

        ' Cutting the grid back to its header row lets repeated calls rebuild the list instead of
        ' appending duplicate rows.
        fgIncorporated.Rows.Count = 1
        '---- select incorporated files for current patient
        sSQL = "SELECT patient_incorporated_data_id, comment, create_dt, document_type, document_file, document_path, document_name " & _
                    "FROM patient_incorporated_data " & _
                    "WHERE patient_id = " & gnCurrentPatientId.ToString
        ' Rows are filtered by gnCurrentPatientId as it stands at call time.
        oData = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While oData.Read
            rData = fgIncorporated.Rows.Add()
            fgIncorporated(rData.Index, "incorporated_id") = intNullToEmpty(oData("patient_incorporated_data_id"))
            fgIncorporated(rData.Index, "date") = dtNullToEmpty(oData("create_dt"))
            fgIncorporated(rData.Index, "type") = sNullToEmpty(oData("document_type"))
            fgIncorporated(rData.Index, "comment") = sNullToEmpty(oData("comment"))
            fgIncorporated(rData.Index, "xml") = sNullToEmpty(oData("document_file"))
            fgIncorporated(rData.Index, "path") = sNullToEmpty(oData("document_path"))
            fgIncorporated(rData.Index, "name") = sNullToEmpty(oData("document_name"))
            fgIncorporated.AutoSizeRow(rData.Index)
        End While
        oData.Close()

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim sSQL As String

        If fgIncorporated.Row > 0 Then
            ' The row is deleted by the id held in the selected grid row.
            sSQL = "DELETE FROM patient_incorporated_data WHERE patient_incorporated_data_id = " & fgIncorporated(fgIncorporated.Row, "incorporated_id").ToString
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQL)
            ' The audit entry reads id and type from the grid, so it must run before Populate
            ' rebuilds the rows and moves the selection.
            AuditInsert(Me.ZScreenId, gnCurrentPatientId, 0, 0, fgIncorporated(fgIncorporated.Row, "incorporated_id").ToString + " - " + fgIncorporated(fgIncorporated.Row, "type").ToString, "", "patient_incorporated_data", "Remove Incorporated File", "D")
            Populate()
        End If

    End Sub

    ''' <summary>
    ''' Path of the last temporary view file, empty until the first non-CCD view.
    ''' </summary>
    Dim viewingTmp As String = ""

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        ' The previous temporary file is removed before a new one is built.
        If My.Computer.FileSystem.FileExists(viewingTmp) Then
            My.Computer.FileSystem.DeleteFile(viewingTmp)
        End If

        If fgIncorporated.Row > 0 Then
            If (Not fgIncorporated(fgIncorporated.Row, "type") = "CCDA") And (Not fgIncorporated(fgIncorporated.Row, "type") = "CCD") Then

                Dim XslName As String = ""
                Dim xmlData As String = ""

                xmlData = My.Computer.FileSystem.ReadAllText(fgIncorporated(fgIncorporated.Row, "path") + "\" + fgIncorporated(fgIncorporated.Row, "name"))

                Dim xmlStream As New StreamReader(fgIncorporated(fgIncorporated.Row, "path").ToString + "\" + fgIncorporated(fgIncorporated.Row, "name").ToString)
                Dim xmlLine As String = xmlStream.ReadToEnd()
                xmlStream.Close()

                ' Text containing "ContinuityOfCareRecord" is rendered with CCR.xsl; every other
                ' file gets the "CCD" label, which the branch below sends to CDA.xsl.
                If xmlLine.IndexOf("ContinuityOfCareRecord") > 0 Then
                    XslName = "CCR"
                Else
                    XslName = "CCD"

                End If

                ' Existing declarations in these two forms are stripped, case-insensitively, so
                ' one declaration plus a stylesheet instruction can be prepended; other
                ' declaration forms stay.
                xmlData = Replace(xmlData, "<?xml version=""1.0""?>", "", Compare:=CompareMethod.Text)
                xmlData = Replace(xmlData, "<?xml version=""1.0"" encoding=""UTF-8""?>", "", Compare:=CompareMethod.Text)

                If XslName = "CDA" Or XslName = "CCD" Then
                    ' The href is relative, so the stylesheet must sit in the same folder as the
                    ' temporary file for the viewer to find it.
                    If Not My.Computer.FileSystem.FileExists(fgIncorporated(fgIncorporated.Row, "path").ToString + "\CDA.xsl") Then
                        My.Computer.FileSystem.CopyFile(gApplicationExeDirectory + "templates\CDA.xsl", fgIncorporated(fgIncorporated.Row, "path").ToString + "\CDA.xsl")
                    End If
                    xmlData = "<?xml version=""1.0""?><?xml-stylesheet type=""text/xsl"" href=""CDA.xsl""?> " + xmlData
                ElseIf XslName = "CCR" Then
                    If Not My.Computer.FileSystem.FileExists(fgIncorporated(fgIncorporated.Row, "path").ToString + "\CCR.xsl") Then
                        My.Computer.FileSystem.CopyFile(gApplicationExeDirectory + "templates\CCR.xsl", fgIncorporated(fgIncorporated.Row, "path").ToString + "\CCR.xsl")
                    End If
                    xmlData = "<?xml version=""1.0""?><?xml-stylesheet type=""text/xsl"" href=""CCR.xsl""?> " + xmlData
                End If

                viewingTmp = fgIncorporated(fgIncorporated.Row, "path").ToString + "\viewingTmp.xml"

                ' Written in append mode; the earlier deletion keeps a repeat view of the same
                ' folder from stacking contents.
                My.Computer.FileSystem.WriteAllText(viewingTmp, xmlData, True)

                Dim myProcess As New Process()
                Dim myProcessStartInfo As New ProcessStartInfo(viewingTmp)
                myProcessStartInfo.UseShellExecute = True
                myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal
                myProcess.StartInfo = myProcessStartInfo
                ShowDocument(viewingTmp)

                ' The "u" format yields 20 characters ending in Z; Substring(0, 19) drops the Z,
                ' and Now.Date makes the time part 00:00:00.
                AuditInsert(Me.ZScreenId, gnCurrentPatientId, 0, 0, fgIncorporated(fgIncorporated.Row, "name") + " - " + Now.Date.ToString("u").Substring(0, 19), "", "patient", "View File", "A")
            Else
                Dim myfrm As New ViewCCDA(fgIncorporated(fgIncorporated.Row, "path"), fgIncorporated(fgIncorporated.Row, "name"))
                CenterWindowInTab(myfrm)
                myfrm.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Folder whose stylesheet copies are deleted on close; paths are built as this value plus a
    ''' backslash and the file name.
    ''' </summary>
    Dim attachmentFld As String = ""

    ''' <summary>
    ''' On close, any CCD, CCR or CDA stylesheet in attachmentFld and the last temporary view file
    ''' are deleted.
    ''' </summary>
    Private Sub ViewIncorporatedFiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (My.Computer.FileSystem.FileExists(attachmentFld + "\" + "CCD.xsl") = True) Then
            My.Computer.FileSystem.DeleteFile(attachmentFld + "\" + "CCD.xsl")
        End If
        If (My.Computer.FileSystem.FileExists(attachmentFld + "\" + "CCR.xsl") = True) Then
            My.Computer.FileSystem.DeleteFile(attachmentFld + "\" + "CCR.xsl")
        End If
        If (My.Computer.FileSystem.FileExists(attachmentFld + "\" + "CDA.xsl") = True) Then
            My.Computer.FileSystem.DeleteFile(attachmentFld + "\" + "CDA.xsl")
        End If
        If My.Computer.FileSystem.FileExists(viewingTmp) Then
            My.Computer.FileSystem.DeleteFile(viewingTmp)
        End If

    End Sub

End Class
