' Edits one patient amendment row on the inherited standard-save form. The linked image and the
' accepting employee are held in form fields and written into the bound row when saving. The
' constructor fills the combos and the employee list. LoadComplete copies dates, the image link
' and the employee from the current row into the controls; GetNewKey and SaveBegin push values
' back, and SaveComplete audits a changed image link and raises Populate. aEmployeeId keeps
' employee ids in the same order as the cmbEmployees items, so a selected index maps straight to
' an id.
Imports System.Data.SqlClient
Imports melralin.solutions.globals
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.swdbhelper.dbHelper

Imports Melralin.Solutions.swWindowControls
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports melralin.solutions.chirowrite.patient

Partial Public Class PatientAmendmentsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave
    Dim _PatientId As Integer
    Dim _ImageId As Integer
    Dim _FileName As String
    Dim _bImageUseDefaultProg As Boolean
    Dim _FilePath As String
    ''' <summary>
    ''' Employee ids filled by LoadEmployees; entry i matches combo item i, and the blank item
    ''' appended last has no entry.
    ''' </summary>
    Dim aEmployeeId As New ArrayList
    Dim _EmployeeId As Integer
    ''' <summary>
    ''' Image id the row held when loaded, or 0 if it had none; SaveComplete compares it with
    ''' _ImageId to decide whether to audit.
    ''' </summary>
    Dim _prevImageId As Integer
    ''' <summary>
    ''' Set by LoadComplete; chooses the audit code "C" or "M" in SaveComplete.
    ''' </summary>
    Dim _bNew As Boolean

    ''' <summary>
    ''' Raised at the end of SaveComplete so a listener can refresh after a save.
    ''' </summary>
    Public Event Populate()

    Public Sub New(ByVal pnAmendmentId As Integer, ByVal pnPatientId As Integer)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.cmbStatus.LoadComboBox()
        Me.cmbSource.LoadComboBox()
        LoadEmployees()
        ' An amendment id of 0 means a new record is being added.
        If pnAmendmentId = 0 Then
            Me.Text = "Add New Amendment"
        Else
            Me.Text = "Edit Existing Amendment"
        End If
        Me.txtAmendmentId.Text = pnAmendmentId.ToString
        _PatientId = pnPatientId
        Me.txtPatientId.Text = _PatientId.ToString

    End Sub

    ''' <summary>
    ''' New rows get defaults: status "Accepted" and both dates set to now. Existing rows copy their
    ''' values from the current bound row, and a DBNull date becomes Nothing in the picker.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        If bnew Then
            _bNew = True
            Me.cmbStatus.Text = "Accepted"
            Me.dtpRequest.Value = Now()
            Me.dtpEntry.Value = Now()

        Else
            _bNew = False
            If Me.BindingContext(myDataset, Me.ZTableName).Current("request_dt") IsNot DBNull.Value Then
                Me.dtpRequest.Value = Me.BindingContext(myDataset, Me.ZTableName).Current("request_dt")
            Else
                Me.dtpRequest.Value = Nothing
            End If

            If Me.BindingContext(myDataset, Me.ZTableName).Current("entry_dt") IsNot DBNull.Value Then
                Me.dtpEntry.Value = Me.BindingContext(myDataset, Me.ZTableName).Current("entry_dt")
            Else
                Me.dtpEntry.Value = Nothing
            End If

            ' Reads the image path and whether its type uses the default program. It then calls
            ' LinkSelected as if the user had picked the image, which sets _ImageId, _FilePath and
            ' the label.
            If Me.BindingContext(myDataset, Me.ZTableName).Current("image_id") IsNot DBNull.Value Then
                Dim ImagePath As String = ""
                Dim dReader As SqlDataReader
                Dim sSQL As String = "select a.image_path, b.use_default_program " & _
                    "from patient_images a, image_type b  where a.image_id = " & _
                    CInt(Me.BindingContext(myDataset, Me.ZTableName).Current("image_id")).ToString & _
                    " and a.image_type_id = b.image_type_id "
                dReader = dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, sSQL)
                If dReader.Read Then
                    ' The flag is only ever set to True here and is not reset.
                    If sNullToEmpty(dReader("use_default_program")) = "Y" Then
                        _bImageUseDefaultProg = True
                    End If
                    ImagePath = sNullToEmpty(dReader("image_path"))
                End If
                dReader.Close()
                LinkSelected(ImagePath, Me.BindingContext(myDataset, Me.ZTableName).Current("image_id"))
            End If

            If Me.BindingContext(myDataset, Me.ZTableName).Current("accepted_employee_id") IsNot DBNull.Value Then
                ' ArrayList.IndexOf compares boxed values with Equals, so the row value must have
                ' the same type as the ids read in LoadEmployees; an id that is not found gives
                ' -1.
                Me.cmbEmployees.SelectedIndex = aEmployeeId.IndexOf(Me.BindingContext(myDataset, Me.ZTableName).Current("accepted_employee_id"))
            End If
        End If

        ' Taken after the link is restored, so a freshly loaded row starts with _prevImageId equal
        ' to _ImageId, and saving it unchanged writes no audit entry.
        If Not Me.BindingContext(myDataset, Me.ZTableName).Current("image_id") Is DBNull.Value Then
            _prevImageId = Me.BindingContext(myDataset, Me.ZTableName).Current("image_id")
        End If

        Return True

    End Function

    ''' <summary>
    ''' Assigns a fresh amendment_id from GetKey and ties the row to the patient. image_id is filled
    ''' only if an image is already linked.
    ''' </summary>
    Public Overrides Function GetNewKey() As Boolean

        Me.BindingContext(myDataset, Me.ZTableName).Current("amendment_id") = swglobals.GetKey(Me.ZTableName, "amendment_id")
        Me.BindingContext(myDataset, Me.ZTableName).Current("patient_id") = _PatientId

        If _ImageId > 0 Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("image_id") = _ImageId
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes the held state into the row. A zero id or an empty date becomes DBNull; for example,
    ''' after pbRemove _ImageId is 0, so image_id is cleared.
    ''' </summary>
    Public Overrides Function SaveBegin() As Boolean

        If _ImageId > 0 Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("image_id") = _ImageId
        Else
            Me.BindingContext(myDataset, Me.ZTableName).Current("image_id") = DBNull.Value
        End If

        If _EmployeeId > 0 Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("accepted_employee_id") = _EmployeeId
        Else
            Me.BindingContext(myDataset, Me.ZTableName).Current("accepted_employee_id") = DBNull.Value
        End If

        If Not Me.dtpRequest.ValueIsDbNull Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("request_dt") = Me.dtpRequest.Value
        Else
            Me.BindingContext(myDataset, Me.ZTableName).Current("request_dt") = DBNull.Value
        End If

        If Not Me.dtpEntry.ValueIsDbNull Then
            Me.BindingContext(myDataset, Me.ZTableName).Current("entry_dt") = Me.dtpEntry.Value
        Else
            Me.BindingContext(myDataset, Me.ZTableName).Current("entry_dt") = DBNull.Value
        End If

        Return True

    End Function

    ''' <summary>
    ''' For example, a row loaded with image 5 and relinked to image 8 gives 5 &lt;&gt; 8, so one
    ''' entry is audited with the new path. Removing the link gives 0 and an empty path.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean

        If _prevImageId <> _ImageId Then
            If _bNew Then
                ' "C" for a newly added amendment, "M" for an existing one.
                AuditInsert(Me.ZScreenId, _PatientId, 0, 0, "Amendment Linked Item - '" & _FilePath & "'", "", "amendments", "image_id", "C")
            Else
                AuditInsert(Me.ZScreenId, _PatientId, 0, 0, "Amendment Linked Item - '" & _FilePath & "'", "", "amendments", "image_id", "M")
            End If
        End If

        RaiseEvent Populate()

        Return True

    End Function

    ''' <summary>
    ''' Each check adds a message instead of returning early, so all missing fields are reported
    ''' together.
    ''' </summary>
    Public Overrides Function ValidateForm() As Boolean

        If Me.dtpRequest.ValueIsDbNull OrElse Me.dtpRequest.Value.ToShortDateString = "" Then
            AddErrorMessage("The date of request field needs to have a value.")
        End If

        If Me.dtpEntry.ValueIsDbNull OrElse Me.dtpEntry.Value.ToShortDateString = "" Then
            AddErrorMessage("The date of entry field needs to have a value.")
        End If

        ' In VB, comparing a String to Nothing with = treats Nothing as empty, so both tests match
        ' the same blank text.
        If Me.cmbSource.Text = Nothing Or Me.cmbSource.Text = "" Then
            AddErrorMessage("Please enter a value for the Source field.")
        End If

        If Me.cmbStatus.Text = Nothing Or Me.cmbStatus.Text = "" Then
            AddErrorMessage("Please enter a value for the Status field.")
        End If

        ' Choosing the blank last item counts as empty here.
        If Me.cmbEmployees.Text = Nothing Or Me.cmbEmployees.Text = "" Then
            AddErrorMessage("Please enter a value for the Accepted/Denied By field.")
        End If

        Return True

    End Function

    Private Sub pbLinkDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLinkDocuments.Click

        Dim frm As New PatientImages(_PatientId, 1)
        ' The images window reports the chosen path and id through its LinkSelected event, which
        ' updates this form's link state.
        AddHandler frm.LinkSelected, AddressOf LinkSelected
        swglobals.CenterWindowInTab(frm)
        frm.Show()

    End Sub

    Private Sub LinkSelected(ByVal FilePath As String, ByVal ImageId As Integer)

        _ImageId = ImageId
        _FilePath = FilePath
        ' The file name is the text after the last backslash, so "C:\scans\a.pdf" shows as
        ' "a.pdf". With no backslash, LastIndexOf gives -1 and the whole path is kept.
        _FileName = FilePath.Substring(FilePath.LastIndexOf("\") + 1)
        Me.lnkFilePath.Text = _FileName

    End Sub

    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click
        ' Resets the link state so SaveBegin later writes DBNull to image_id.
        If Me.lnkFilePath.Text <> "" = True Or _ImageId > 0 Then
            _ImageId = 0
            _FilePath = ""
            _FileName = ""
            Me.lnkFilePath.Text = "None"
            Me.txtImageId.Text = ""
        End If

    End Sub

    Private Sub lnkFilePath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFilePath.LinkClicked

        ' The file opens only when an image is linked and the path still exists on disk.
        If _ImageId > 0 Then
            If System.IO.File.Exists(_FilePath) Then
                ShowDocument(_FilePath)
            Else
                MessageBox.Show("Can not open file. File does not exist.", "Warning", MessageBoxButtons.OK)
            End If
        End If
    End Sub

    Private Sub LoadEmployees()
        aEmployeeId.Clear()
        Dim i As Integer
        Dim dReader As SqlDataReader
        ' "order by 2" sorts on the second selected column, last_name.
        Dim sSQL As String = "select employee_id, last_name, first_name from employees order by 2"
        dReader = dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, sSQL)
        While dReader.Read
            aEmployeeId.Add(dReader(0))
            Me.cmbEmployees.Items.Add(sNullToEmpty(dReader(1)) & ", " & sNullToEmpty(dReader(2)))
            i = i + 1
        End While
        dReader.Close()
        ' The blank item has no id in aEmployeeId, so selecting it leaves the employee unset.
        Me.cmbEmployees.Items.Add("")

    End Sub

    Private Sub cmbEmployees_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmployees.SelectedIndexChanged

        ' An index past the end of aEmployeeId, such as the blank item, gives 0, and SaveBegin
        ' then stores DBNull.
        If Me.cmbEmployees.SelectedIndex >= 0 AndAlso Me.cmbEmployees.SelectedIndex < aEmployeeId.Count Then
            _EmployeeId = aEmployeeId(Me.cmbEmployees.SelectedIndex)
        Else
            _EmployeeId = 0
        End If

    End Sub

End Class
