Imports System.Data.SqlClient
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Namespace melralin.solutions.chirowrite.patient

    ''' <summary>
    ''' The patient's documents and images (patient_images). In mode 1 a document is picked to link:
    ''' "Link" (or a double-click) raises LinkSelected(FilePath, ImageId) and closes the window.
    ''' </summary>
    Public Class PatientImages
        Inherits Form

        Public Event LinkSelected(ByVal FilePath As String, ByVal ImageId As Integer)

        Private WithEvents lvImages As New ListView
        Private WithEvents pbLink As New Button
        ''' <summary>
        ''' Only mode 1 allows linking; any other mode shows a list the user can only look at.
        ''' </summary>
        Private _Mode As Integer

        Public Sub New(ByVal patientId As Integer, ByVal mode As Integer)
            _Mode = mode
            Text = "Patient Documents"
            ClientSize = New Size(560, 340)
            lvImages.Name = "lvImages"
            lvImages.View = View.Details
            lvImages.FullRowSelect = True
            lvImages.MultiSelect = False
            lvImages.HideSelection = False
            lvImages.Columns.Add("Document", 160)
            lvImages.Columns.Add("Path", 380)
            lvImages.SetBounds(8, 8, 544, 284)
            pbLink.Name = "pbLink"
            pbLink.Text = "Link"
            pbLink.Visible = (mode = 1)
            pbLink.SetBounds(456, 300, 96, 30)
            Controls.AddRange(New Control() {lvImages, pbLink})

            ' The list is filled once, in the constructor, through a reader on the shared
            ' connection that is closed below.
            Dim dr As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, "select image_id, image_path from patient_images where patient_id = @patient_id order by image_id", New SqlParameter("@patient_id", patientId))
            While dr.Read
                Dim path As String = sNullToEmpty(dr("image_path"))
                ' The first column shows the text after the last \ or /, so C:\docs\xray.jpg shows
                ' as xray.jpg. For a path with neither character, LastIndexOfAny gives -1 and
                ' Substring(0) shows the whole path.
                Dim item As ListViewItem = lvImages.Items.Add(path.Substring(path.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1))
                item.SubItems.Add(path)
                ' The Tag holds the image id for the LinkSelected event; a null id is stored as 0.
                item.Tag = intNullToEmpty(dr("image_id"))
            End While
            dr.Close()
        End Sub

        Private Sub pbLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbLink.Click, lvImages.DoubleClick
            ' A double-click also arrives here, so the mode check is what stops linking outside
            ' mode 1. It also does nothing when no row is selected.
            If _Mode <> 1 OrElse lvImages.SelectedItems.Count = 0 Then Return
            ' The path comes from the second column, which holds the full path, and the id comes
            ' from the Tag.
            RaiseEvent LinkSelected(lvImages.SelectedItems(0).SubItems(1).Text, CInt(lvImages.SelectedItems(0).Tag))
            ' The form closes only after the event has been raised, so handlers run while the
            ' window is still open.
            Close()
        End Sub

    End Class

End Namespace
