Partial Class PatientOrdersEdit

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents rbProcedure As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbLab As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbMRI As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbXRay As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents fgOrders As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbProvider As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbOffice As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents txtNotes As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtPatientOrderId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel7 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents dtpTestDate As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents pbGetDiagnosis As Melralin.Solutions.swWindowControls.swButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientOrdersEdit))
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.txtNotes = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.rbLab = New Melralin.Solutions.swWindowControls.swRadioButton()
        Me.rbMRI = New Melralin.Solutions.swWindowControls.swRadioButton()
        Me.rbXRay = New Melralin.Solutions.swWindowControls.swRadioButton()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.fgOrders = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbProvider = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.txtPatientOrderId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbOffice = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.rbProcedure = New Melralin.Solutions.swWindowControls.swRadioButton()
        Me.SwLabel7 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.dtpTestDate = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.pbGetDiagnosis = New Melralin.Solutions.swWindowControls.swButton()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 564)
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(88, 376)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(100, 23)
        Me.SwLabel1.TabIndex = 1
        Me.SwLabel1.Text = "Notes:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtNotes
        '
        Me.txtNotes.EnableSpellChecking = False
        Me.txtNotes.Location = New System.Drawing.Point(88, 400)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(848, 120)
        Me.txtNotes.TabIndex = 2
        Me.txtNotes.Z_Val_FieldReference = Nothing
        Me.txtNotes.Z_Val_MaskEdit = ""
        Me.txtNotes.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.[Default]
        Me.txtNotes.Z_Val_Required = False
        Me.txtNotes.Z_Val_ShowErrorIcon = False
        Me.txtNotes.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.[Default]
        Me.txtNotes.Z_Val_ValidText = Nothing
        Me.txtNotes.ZColumnName = "notes"
        Me.txtNotes.ZControlId = 0
        Me.txtNotes.ZDataType = Nothing
        Me.txtNotes.ZIsKey = False
        Me.txtNotes.ZNotesMiscKey = False
        Me.txtNotes.ZScreenPartId = 0
        Me.txtNotes.ZTableName = Nothing
        '
        'txtPatientId
        '
        Me.txtPatientId.EnableSpellChecking = False
        Me.txtPatientId.Location = New System.Drawing.Point(600, 8)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientId.TabIndex = 11
        Me.txtPatientId.Visible = False
        Me.txtPatientId.Z_Val_FieldReference = Nothing
        Me.txtPatientId.Z_Val_MaskEdit = ""
        Me.txtPatientId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.[Default]
        Me.txtPatientId.Z_Val_Required = False
        Me.txtPatientId.Z_Val_ShowErrorIcon = False
        Me.txtPatientId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.[Default]
        Me.txtPatientId.Z_Val_ValidText = Nothing
        Me.txtPatientId.ZColumnName = "patient_id"
        Me.txtPatientId.ZControlId = 0
        Me.txtPatientId.ZDataType = "Number"
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'rbLab
        '
        Me.rbLab.BackColor = System.Drawing.Color.Transparent
        Me.rbLab.Location = New System.Drawing.Point(464, 48)
        Me.rbLab.Name = "rbLab"
        Me.rbLab.Size = New System.Drawing.Size(88, 24)
        Me.rbLab.TabIndex = 21
        Me.rbLab.Text = "Lab"
        Me.rbLab.UseVisualStyleBackColor = False
        Me.rbLab.ZCheckedColor = 0
        Me.rbLab.ZColumnName = "order_type"
        Me.rbLab.ZControlId = 0
        Me.rbLab.ZDatabaseValue = ""
        Me.rbLab.ZFamily = 0
        Me.rbLab.ZIsKey = False
        Me.rbLab.ZSaveValue = ""
        Me.rbLab.ZTableName = Nothing
        '
        'rbMRI
        '
        Me.rbMRI.BackColor = System.Drawing.Color.Transparent
        Me.rbMRI.Location = New System.Drawing.Point(320, 48)
        Me.rbMRI.Name = "rbMRI"
        Me.rbMRI.Size = New System.Drawing.Size(136, 24)
        Me.rbMRI.TabIndex = 20
        Me.rbMRI.Text = "MRI"
        Me.rbMRI.UseVisualStyleBackColor = False
        Me.rbMRI.ZCheckedColor = 0
        Me.rbMRI.ZColumnName = "order_type"
        Me.rbMRI.ZControlId = 0
        Me.rbMRI.ZDatabaseValue = ""
        Me.rbMRI.ZFamily = 0
        Me.rbMRI.ZIsKey = False
        Me.rbMRI.ZSaveValue = ""
        Me.rbMRI.ZTableName = Nothing
        '
        'rbXRay
        '
        Me.rbXRay.BackColor = System.Drawing.Color.Transparent
        Me.rbXRay.Location = New System.Drawing.Point(184, 48)
        Me.rbXRay.Name = "rbXRay"
        Me.rbXRay.Size = New System.Drawing.Size(120, 24)
        Me.rbXRay.TabIndex = 19
        Me.rbXRay.Text = "XRay"
        Me.rbXRay.UseVisualStyleBackColor = False
        Me.rbXRay.ZCheckedColor = 0
        Me.rbXRay.ZColumnName = "order_type"
        Me.rbXRay.ZControlId = 0
        Me.rbXRay.ZDatabaseValue = ""
        Me.rbXRay.ZFamily = 1
        Me.rbXRay.ZIsKey = False
        Me.rbXRay.ZSaveValue = ""
        Me.rbXRay.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(88, 48)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel2.TabIndex = 22
        Me.SwLabel2.Text = "Type:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'fgOrders
        '
        Me.fgOrders.ColumnInfo = resources.GetString("fgOrders.ColumnInfo")
        Me.fgOrders.ExtendLastCol = True
        Me.fgOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgOrders.Location = New System.Drawing.Point(88, 80)
        Me.fgOrders.Name = "fgOrders"
        Me.fgOrders.Rows.Count = 1
        Me.fgOrders.Rows.DefaultSize = 25
        Me.fgOrders.Size = New System.Drawing.Size(848, 240)
        Me.fgOrders.StyleInfo = resources.GetString("fgOrders.StyleInfo")
        Me.fgOrders.TabIndex = 25
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(88, 336)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel4.TabIndex = 27
        Me.SwLabel4.Text = "Provider:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'cmbProvider
        '
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(176, 336)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.Size = New System.Drawing.Size(288, 26)
        Me.cmbProvider.TabIndex = 26
        Me.cmbProvider.ZColumnName = "provider_id"
        Me.cmbProvider.ZComboBoxId = 5
        Me.cmbProvider.ZControlId = 0
        Me.cmbProvider.ZDataType = "Number"
        Me.cmbProvider.ZIsKey = False
        Me.cmbProvider.ZTableName = Nothing
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(88, 16)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel5.TabIndex = 28
        Me.SwLabel5.Text = "Order: "
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'txtPatientOrderId
        '
        Me.txtPatientOrderId.EnableSpellChecking = False
        Me.txtPatientOrderId.Location = New System.Drawing.Point(184, 16)
        Me.txtPatientOrderId.MaxLength = 14
        Me.txtPatientOrderId.Name = "txtPatientOrderId"
        Me.txtPatientOrderId.ReadOnly = True
        Me.txtPatientOrderId.Size = New System.Drawing.Size(88, 24)
        Me.txtPatientOrderId.TabIndex = 29
        Me.txtPatientOrderId.Z_Val_FieldReference = Nothing
        Me.txtPatientOrderId.Z_Val_MaskEdit = ""
        Me.txtPatientOrderId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.[Default]
        Me.txtPatientOrderId.Z_Val_Required = False
        Me.txtPatientOrderId.Z_Val_ShowErrorIcon = False
        Me.txtPatientOrderId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.[Default]
        Me.txtPatientOrderId.Z_Val_ValidText = Nothing
        Me.txtPatientOrderId.ZColumnName = "patient_order_id"
        Me.txtPatientOrderId.ZControlId = 0
        Me.txtPatientOrderId.ZDataType = "Number"
        Me.txtPatientOrderId.ZIsKey = True
        Me.txtPatientOrderId.ZNotesMiscKey = False
        Me.txtPatientOrderId.ZScreenPartId = 0
        Me.txtPatientOrderId.ZTableName = Nothing
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(560, 336)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(80, 23)
        Me.SwLabel6.TabIndex = 31
        Me.SwLabel6.Text = "Office:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'cmbOffice
        '
        Me.cmbOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffice.Location = New System.Drawing.Point(648, 336)
        Me.cmbOffice.Name = "cmbOffice"
        Me.cmbOffice.Size = New System.Drawing.Size(288, 26)
        Me.cmbOffice.TabIndex = 30
        Me.cmbOffice.ZColumnName = "office_id"
        Me.cmbOffice.ZComboBoxId = 6
        Me.cmbOffice.ZControlId = 0
        Me.cmbOffice.ZDataType = "Number"
        Me.cmbOffice.ZIsKey = False
        Me.cmbOffice.ZTableName = Nothing
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(176, 528)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(121, 26)
        Me.cmbStatus.TabIndex = 33
        Me.cmbStatus.ZColumnName = "status"
        Me.cmbStatus.ZComboBoxId = -67
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(88, 528)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(72, 23)
        Me.SwLabel3.TabIndex = 32
        Me.SwLabel3.Text = "Status:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'rbProcedure
        '
        Me.rbProcedure.BackColor = System.Drawing.Color.Transparent
        Me.rbProcedure.Location = New System.Drawing.Point(600, 47)
        Me.rbProcedure.Name = "rbProcedure"
        Me.rbProcedure.Size = New System.Drawing.Size(108, 24)
        Me.rbProcedure.TabIndex = 34
        Me.rbProcedure.Text = "Procedure"
        Me.rbProcedure.UseVisualStyleBackColor = False
        Me.rbProcedure.ZCheckedColor = 0
        Me.rbProcedure.ZColumnName = "order_type"
        Me.rbProcedure.ZControlId = 0
        Me.rbProcedure.ZDatabaseValue = ""
        Me.rbProcedure.ZFamily = 0
        Me.rbProcedure.ZIsKey = False
        Me.rbProcedure.ZSaveValue = ""
        Me.rbProcedure.ZTableName = Nothing
        '
        'SwLabel7
        '
        Me.SwLabel7.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel7.Location = New System.Drawing.Point(560, 532)
        Me.SwLabel7.Name = "SwLabel7"
        Me.SwLabel7.Size = New System.Drawing.Size(99, 23)
        Me.SwLabel7.TabIndex = 35
        Me.SwLabel7.Text = "Test Date:"
        Me.SwLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel7.ZControlId = 0
        '
        'dtpTestDate
        '
        Me.dtpTestDate.Checked = False
        Me.dtpTestDate.Location = New System.Drawing.Point(648, 532)
        Me.dtpTestDate.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpTestDate.Name = "dtpTestDate"
        Me.dtpTestDate.ShowCheckBox = True
        Me.dtpTestDate.Size = New System.Drawing.Size(288, 24)
        Me.dtpTestDate.TabIndex = 36
        Me.dtpTestDate.ZColumnName = "test_dt"
        Me.dtpTestDate.ZControlId = 0
        Me.dtpTestDate.ZIsKey = False
        Me.dtpTestDate.ZTableName = Nothing
        '
        'pbGetDiagnosis
        '
        Me.pbGetDiagnosis.Location = New System.Drawing.Point(176, 372)
        Me.pbGetDiagnosis.Name = "pbGetDiagnosis"
        Me.pbGetDiagnosis.Size = New System.Drawing.Size(147, 28)
        Me.pbGetDiagnosis.TabIndex = 37
        Me.pbGetDiagnosis.Text = "Get Diagnosis"
        Me.pbGetDiagnosis.ZControlId = 0
        '
        'PatientOrdersEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(954, 564)
        Me.Controls.Add(Me.pbGetDiagnosis)
        Me.Controls.Add(Me.dtpTestDate)
        Me.Controls.Add(Me.SwLabel7)
        Me.Controls.Add(Me.rbProcedure)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.SwLabel6)
        Me.Controls.Add(Me.cmbOffice)
        Me.Controls.Add(Me.txtPatientOrderId)
        Me.Controls.Add(Me.SwLabel5)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.cmbProvider)
        Me.Controls.Add(Me.fgOrders)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.rbLab)
        Me.Controls.Add(Me.rbMRI)
        Me.Controls.Add(Me.rbXRay)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.SwLabel1)
        Me.Name = "PatientOrdersEdit"
        Me.Text = "Order Edit"
        Me.ZScreenId = 507
        Me.ZTableName = "patient_orders"
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.txtNotes, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.rbXRay, 0)
        Me.Controls.SetChildIndex(Me.rbMRI, 0)
        Me.Controls.SetChildIndex(Me.rbLab, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.fgOrders, 0)
        Me.Controls.SetChildIndex(Me.cmbProvider, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.txtPatientOrderId, 0)
        Me.Controls.SetChildIndex(Me.cmbOffice, 0)
        Me.Controls.SetChildIndex(Me.SwLabel6, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.cmbStatus, 0)
        Me.Controls.SetChildIndex(Me.rbProcedure, 0)
        Me.Controls.SetChildIndex(Me.SwLabel7, 0)
        Me.Controls.SetChildIndex(Me.dtpTestDate, 0)
        Me.Controls.SetChildIndex(Me.pbGetDiagnosis, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
