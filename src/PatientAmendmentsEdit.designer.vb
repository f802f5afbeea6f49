<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientAmendmentsEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtRequestedBy As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel13 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbEmployees As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtAcceptedEmployeeId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents dtpRequest As C1.Win.C1Input.C1DateEdit
    Friend WithEvents dtpEntry As C1.Win.C1Input.C1DateEdit
    Friend WithEvents xdtpEntry As Melralin.Solutions.swWindowControls.swDateTimePicker

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtAmendmentId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel15 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbSource As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents pbLinkDocuments As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents lnkFilePath As System.Windows.Forms.LinkLabel
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents xdtpRequest As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents txtComment As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtImageId As Melralin.Solutions.swWindowControls.swTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.txtAmendmentId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel15 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbSource = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.pbLinkDocuments = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.lnkFilePath = New System.Windows.Forms.LinkLabel()
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.xdtpRequest = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.txtComment = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtImageId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtRequestedBy = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel13 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbEmployees = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.txtAcceptedEmployeeId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.dtpRequest = New C1.Win.C1Input.C1DateEdit()
        Me.dtpEntry = New C1.Win.C1Input.C1DateEdit()
        Me.xdtpEntry = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbRemove)
        Me.pnlStandard.Controls.Add(Me.pbLinkDocuments)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 502)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbLinkDocuments, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbRemove, 0)
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(86, 113)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel3.TabIndex = 4
        Me.SwLabel3.Text = "Status:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(197, 110)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(121, 26)
        Me.cmbStatus.TabIndex = 5
        Me.cmbStatus.ZColumnName = "status"
        Me.cmbStatus.ZComboBoxId = -64
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = Nothing
        '
        'txtAmendmentId
        '
        Me.txtAmendmentId.Location = New System.Drawing.Point(446, 474)
        Me.txtAmendmentId.MaxLength = 14
        Me.txtAmendmentId.Name = "txtAmendmentId"
        Me.txtAmendmentId.Size = New System.Drawing.Size(59, 24)
        Me.txtAmendmentId.TabIndex = 21
        Me.txtAmendmentId.Visible = False
        Me.txtAmendmentId.Z_Val_FieldReference = Nothing
        Me.txtAmendmentId.Z_Val_MaskEdit = ""
        Me.txtAmendmentId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtAmendmentId.Z_Val_Required = False
        Me.txtAmendmentId.Z_Val_ShowErrorIcon = False
        Me.txtAmendmentId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtAmendmentId.Z_Val_ValidText = Nothing
        Me.txtAmendmentId.ZColumnName = "amendment_id"
        Me.txtAmendmentId.ZControlId = 0
        Me.txtAmendmentId.ZDataType = "Number"
        Me.txtAmendmentId.ZIsKey = True
        Me.txtAmendmentId.ZNotesMiscKey = False
        Me.txtAmendmentId.ZScreenPartId = 0
        Me.txtAmendmentId.ZTableName = Nothing
        '
        'SwLabel15
        '
        Me.SwLabel15.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel15.Location = New System.Drawing.Point(86, 43)
        Me.SwLabel15.Name = "SwLabel15"
        Me.SwLabel15.Size = New System.Drawing.Size(113, 23)
        Me.SwLabel15.TabIndex = 25
        Me.SwLabel15.Text = "Request Date:"
        Me.SwLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel15.ZControlId = 0
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(86, 140)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(126, 38)
        Me.SwLabel1.TabIndex = 27
        Me.SwLabel1.Text = "Accepted / Denied Date:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(381, 474)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientId.TabIndex = 30
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = "Number"
        Me.txtPatientId.ZIsKey = False
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(86, 9)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(66, 23)
        Me.SwLabel2.TabIndex = 33
        Me.SwLabel2.Text = "Source:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'cmbSource
        '
        Me.cmbSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSource.Location = New System.Drawing.Point(197, 6)
        Me.cmbSource.Name = "cmbSource"
        Me.cmbSource.Size = New System.Drawing.Size(333, 26)
        Me.cmbSource.TabIndex = 34
        Me.cmbSource.ZColumnName = "source"
        Me.cmbSource.ZComboBoxId = -65
        Me.cmbSource.ZControlId = 0
        Me.cmbSource.ZDataType = Nothing
        Me.cmbSource.ZIsKey = False
        Me.cmbSource.ZTableName = Nothing
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(86, 473)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(144, 23)
        Me.SwLabel4.TabIndex = 35
        Me.SwLabel4.Text = "Linked Document:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'pbLinkDocuments
        '
        Me.pbLinkDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbLinkDocuments.Location = New System.Drawing.Point(8, 190)
        Me.pbLinkDocuments.Name = "pbLinkDocuments"
        Me.pbLinkDocuments.Size = New System.Drawing.Size(64, 64)
        Me.pbLinkDocuments.TabIndex = 10
        Me.pbLinkDocuments.Text = "Add Link"
        Me.pbLinkDocuments.ZControlId = 0
        '
        'lnkFilePath
        '
        Me.lnkFilePath.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkFilePath.BackColor = System.Drawing.Color.Transparent
        Me.lnkFilePath.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkFilePath.Location = New System.Drawing.Point(212, 475)
        Me.lnkFilePath.Name = "lnkFilePath"
        Me.lnkFilePath.Size = New System.Drawing.Size(293, 21)
        Me.lnkFilePath.TabIndex = 36
        Me.lnkFilePath.TabStop = True
        Me.lnkFilePath.Text = "None"
        Me.lnkFilePath.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'pbRemove
        '
        Me.pbRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbRemove.Location = New System.Drawing.Point(8, 264)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(64, 64)
        Me.pbRemove.TabIndex = 11
        Me.pbRemove.Text = "Remove Link"
        Me.pbRemove.ZControlId = 0
        '
        'xdtpRequest
        '
        Me.xdtpRequest.Checked = False
        Me.xdtpRequest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xdtpRequest.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.xdtpRequest.Location = New System.Drawing.Point(120, 0)
        Me.xdtpRequest.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.xdtpRequest.Name = "xdtpRequest"
        Me.xdtpRequest.ShowCheckBox = True
        Me.xdtpRequest.Size = New System.Drawing.Size(333, 22)
        Me.xdtpRequest.TabIndex = 39
        Me.xdtpRequest.Visible = False
        Me.xdtpRequest.ZColumnName = "request_dt"
        Me.xdtpRequest.ZControlId = 0
        Me.xdtpRequest.ZIsKey = False
        Me.xdtpRequest.ZTableName = Nothing
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(89, 230)
        Me.txtComment.MaxLength = 300
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(441, 240)
        Me.txtComment.TabIndex = 40
        Me.txtComment.Z_Val_FieldReference = Nothing
        Me.txtComment.Z_Val_MaskEdit = ""
        Me.txtComment.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtComment.Z_Val_Required = False
        Me.txtComment.Z_Val_ShowErrorIcon = False
        Me.txtComment.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtComment.Z_Val_ValidText = Nothing
        Me.txtComment.ZColumnName = "comment_msg"
        Me.txtComment.ZControlId = 0
        Me.txtComment.ZDataType = Nothing
        Me.txtComment.ZIsKey = False
        Me.txtComment.ZNotesMiscKey = False
        Me.txtComment.ZScreenPartId = 0
        Me.txtComment.ZTableName = Nothing
        '
        'txtImageId
        '
        Me.txtImageId.Location = New System.Drawing.Point(307, 474)
        Me.txtImageId.MaxLength = 14
        Me.txtImageId.Name = "txtImageId"
        Me.txtImageId.Size = New System.Drawing.Size(59, 24)
        Me.txtImageId.TabIndex = 41
        Me.txtImageId.Visible = False
        Me.txtImageId.Z_Val_FieldReference = Nothing
        Me.txtImageId.Z_Val_MaskEdit = ""
        Me.txtImageId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtImageId.Z_Val_Required = False
        Me.txtImageId.Z_Val_ShowErrorIcon = False
        Me.txtImageId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtImageId.Z_Val_ValidText = Nothing
        Me.txtImageId.ZColumnName = "image_id"
        Me.txtImageId.ZControlId = 0
        Me.txtImageId.ZDataType = "Number"
        Me.txtImageId.ZIsKey = False
        Me.txtImageId.ZNotesMiscKey = False
        Me.txtImageId.ZScreenPartId = 0
        Me.txtImageId.ZTableName = Nothing
        '
        'txtRequestedBy
        '
        Me.txtRequestedBy.BackColor = System.Drawing.Color.White
        Me.txtRequestedBy.Location = New System.Drawing.Point(197, 77)
        Me.txtRequestedBy.MaxLength = 50
        Me.txtRequestedBy.Name = "txtRequestedBy"
        Me.txtRequestedBy.Size = New System.Drawing.Size(333, 24)
        Me.txtRequestedBy.TabIndex = 44
        Me.txtRequestedBy.Z_Val_FieldReference = Nothing
        Me.txtRequestedBy.Z_Val_MaskEdit = ""
        Me.txtRequestedBy.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtRequestedBy.Z_Val_Required = False
        Me.txtRequestedBy.Z_Val_ShowErrorIcon = False
        Me.txtRequestedBy.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtRequestedBy.Z_Val_ValidText = Nothing
        Me.txtRequestedBy.ZColumnName = "requested_by"
        Me.txtRequestedBy.ZControlId = 0
        Me.txtRequestedBy.ZDataType = Nothing
        Me.txtRequestedBy.ZIsKey = False
        Me.txtRequestedBy.ZNotesMiscKey = False
        Me.txtRequestedBy.ZScreenPartId = 0
        Me.txtRequestedBy.ZTableName = Nothing
        '
        'SwLabel13
        '
        Me.SwLabel13.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel13.Location = New System.Drawing.Point(86, 78)
        Me.SwLabel13.Name = "SwLabel13"
        Me.SwLabel13.Size = New System.Drawing.Size(113, 23)
        Me.SwLabel13.TabIndex = 43
        Me.SwLabel13.Text = "Requested By:"
        Me.SwLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel13.ZControlId = 0
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(86, 181)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(105, 44)
        Me.SwLabel5.TabIndex = 56
        Me.SwLabel5.Text = "Accepted / Denied By:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'cmbEmployees
        '
        Me.cmbEmployees.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployees.Location = New System.Drawing.Point(197, 191)
        Me.cmbEmployees.Name = "cmbEmployees"
        Me.cmbEmployees.Size = New System.Drawing.Size(333, 26)
        Me.cmbEmployees.TabIndex = 57
        Me.cmbEmployees.ZColumnName = Nothing
        Me.cmbEmployees.ZComboBoxId = 0
        Me.cmbEmployees.ZControlId = 0
        Me.cmbEmployees.ZDataType = Nothing
        Me.cmbEmployees.ZIsKey = False
        Me.cmbEmployees.ZTableName = Nothing
        '
        'txtAcceptedEmployeeId
        '
        Me.txtAcceptedEmployeeId.Location = New System.Drawing.Point(479, 223)
        Me.txtAcceptedEmployeeId.MaxLength = 14
        Me.txtAcceptedEmployeeId.Name = "txtAcceptedEmployeeId"
        Me.txtAcceptedEmployeeId.Size = New System.Drawing.Size(59, 24)
        Me.txtAcceptedEmployeeId.TabIndex = 58
        Me.txtAcceptedEmployeeId.Visible = False
        Me.txtAcceptedEmployeeId.Z_Val_FieldReference = Nothing
        Me.txtAcceptedEmployeeId.Z_Val_MaskEdit = ""
        Me.txtAcceptedEmployeeId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtAcceptedEmployeeId.Z_Val_Required = False
        Me.txtAcceptedEmployeeId.Z_Val_ShowErrorIcon = False
        Me.txtAcceptedEmployeeId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtAcceptedEmployeeId.Z_Val_ValidText = Nothing
        Me.txtAcceptedEmployeeId.ZColumnName = "accepted_employee_id"
        Me.txtAcceptedEmployeeId.ZControlId = 0
        Me.txtAcceptedEmployeeId.ZDataType = "Number"
        Me.txtAcceptedEmployeeId.ZIsKey = False
        Me.txtAcceptedEmployeeId.ZNotesMiscKey = False
        Me.txtAcceptedEmployeeId.ZScreenPartId = 0
        Me.txtAcceptedEmployeeId.ZTableName = Nothing
        '
        'dtpRequest
        '
        Me.dtpRequest.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpRequest.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpRequest.EmptyAsNull = True
        Me.dtpRequest.Location = New System.Drawing.Point(197, 42)
        Me.dtpRequest.Name = "dtpRequest"
        Me.dtpRequest.Size = New System.Drawing.Size(333, 24)
        Me.dtpRequest.TabIndex = 89
        Me.dtpRequest.Tag = Nothing
        Me.dtpRequest.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        '
        'dtpEntry
        '
        Me.dtpEntry.Calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.dtpEntry.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntry.EmptyAsNull = True
        Me.dtpEntry.Location = New System.Drawing.Point(197, 149)
        Me.dtpEntry.Name = "dtpEntry"
        Me.dtpEntry.Size = New System.Drawing.Size(333, 24)
        Me.dtpEntry.TabIndex = 90
        Me.dtpEntry.Tag = Nothing
        Me.dtpEntry.Value = New Date(2011, 6, 16, 0, 0, 0, 0)
        '
        'xdtpEntry
        '
        Me.xdtpEntry.Checked = False
        Me.xdtpEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xdtpEntry.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.xdtpEntry.Location = New System.Drawing.Point(120, 65)
        Me.xdtpEntry.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.xdtpEntry.Name = "xdtpEntry"
        Me.xdtpEntry.ShowCheckBox = True
        Me.xdtpEntry.Size = New System.Drawing.Size(333, 22)
        Me.xdtpEntry.TabIndex = 91
        Me.xdtpEntry.Visible = False
        Me.xdtpEntry.ZColumnName = "entry_dt"
        Me.xdtpEntry.ZControlId = 0
        Me.xdtpEntry.ZIsKey = False
        Me.xdtpEntry.ZTableName = Nothing
        '
        'PatientAmendmentsEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(542, 502)
        Me.Controls.Add(Me.xdtpEntry)
        Me.Controls.Add(Me.dtpEntry)
        Me.Controls.Add(Me.dtpRequest)
        Me.Controls.Add(Me.txtAcceptedEmployeeId)
        Me.Controls.Add(Me.SwLabel5)
        Me.Controls.Add(Me.cmbEmployees)
        Me.Controls.Add(Me.txtRequestedBy)
        Me.Controls.Add(Me.SwLabel13)
        Me.Controls.Add(Me.txtImageId)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.xdtpRequest)
        Me.Controls.Add(Me.lnkFilePath)
        Me.Controls.Add(Me.txtAmendmentId)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.cmbSource)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.SwLabel1)
        Me.Controls.Add(Me.SwLabel15)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.SwLabel3)
        Me.Name = "PatientAmendmentsEdit"
        Me.Text = "Amendment Edit"
        Me.ZScreenId = 520
        Me.ZTableName = "amendments"
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.cmbStatus, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.SwLabel15, 0)
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.cmbSource, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.txtAmendmentId, 0)
        Me.Controls.SetChildIndex(Me.lnkFilePath, 0)
        Me.Controls.SetChildIndex(Me.xdtpRequest, 0)
        Me.Controls.SetChildIndex(Me.txtComment, 0)
        Me.Controls.SetChildIndex(Me.txtImageId, 0)
        Me.Controls.SetChildIndex(Me.SwLabel13, 0)
        Me.Controls.SetChildIndex(Me.txtRequestedBy, 0)
        Me.Controls.SetChildIndex(Me.cmbEmployees, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.txtAcceptedEmployeeId, 0)
        Me.Controls.SetChildIndex(Me.dtpRequest, 0)
        Me.Controls.SetChildIndex(Me.dtpEntry, 0)
        Me.Controls.SetChildIndex(Me.xdtpEntry, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRequest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
