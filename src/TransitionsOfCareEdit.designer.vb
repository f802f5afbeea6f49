Imports Melralin.Solutions.swfrmStandardSave

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransitionsOfCareEdit
    Inherits Melralin.Solutions.swfrmStandardSave.swfrmStandardSave

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbStatus = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.txtPatientId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.txtTransitionId = New Melralin.Solutions.swWindowControls.swTextBox()
        Me.cmbProvider = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel13 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.dtpTransitionDt = New Melralin.Solutions.swWindowControls.swDateTimePicker()
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.cmbTransitionType = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel()
        Me.SwCheckBox7 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.SwCheckBox1 = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 222)
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(191, 115)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(146, 26)
        Me.cmbStatus.TabIndex = 7
        Me.cmbStatus.ZColumnName = "transition_status"
        Me.cmbStatus.ZComboBoxId = -72
        Me.cmbStatus.ZControlId = 0
        Me.cmbStatus.ZDataType = Nothing
        Me.cmbStatus.ZIsKey = False
        Me.cmbStatus.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(85, 115)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel3.TabIndex = 6
        Me.SwLabel3.Text = "Status:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(477, 135)
        Me.txtPatientId.MaxLength = 14
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(59, 24)
        Me.txtPatientId.TabIndex = 16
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
        Me.txtPatientId.ZIsKey = True
        Me.txtPatientId.ZNotesMiscKey = False
        Me.txtPatientId.ZScreenPartId = 0
        Me.txtPatientId.ZTableName = Nothing
        '
        'txtTransitionId
        '
        Me.txtTransitionId.Location = New System.Drawing.Point(544, 136)
        Me.txtTransitionId.MaxLength = 14
        Me.txtTransitionId.Name = "txtTransitionId"
        Me.txtTransitionId.Size = New System.Drawing.Size(59, 24)
        Me.txtTransitionId.TabIndex = 19
        Me.txtTransitionId.Visible = False
        Me.txtTransitionId.Z_Val_FieldReference = Nothing
        Me.txtTransitionId.Z_Val_MaskEdit = ""
        Me.txtTransitionId.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtTransitionId.Z_Val_Required = False
        Me.txtTransitionId.Z_Val_ShowErrorIcon = False
        Me.txtTransitionId.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtTransitionId.Z_Val_ValidText = Nothing
        Me.txtTransitionId.ZColumnName = "transition_id"
        Me.txtTransitionId.ZControlId = 0
        Me.txtTransitionId.ZDataType = "Number"
        Me.txtTransitionId.ZIsKey = True
        Me.txtTransitionId.ZNotesMiscKey = False
        Me.txtTransitionId.ZScreenPartId = 0
        Me.txtTransitionId.ZTableName = Nothing
        '
        'cmbProvider
        '
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(191, 83)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.Size = New System.Drawing.Size(288, 26)
        Me.cmbProvider.TabIndex = 5
        Me.cmbProvider.ZColumnName = "provider_id"
        Me.cmbProvider.ZComboBoxId = 5
        Me.cmbProvider.ZControlId = 0
        Me.cmbProvider.ZDataType = "Number"
        Me.cmbProvider.ZIsKey = False
        Me.cmbProvider.ZTableName = Nothing
        '
        'SwLabel13
        '
        Me.SwLabel13.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel13.Location = New System.Drawing.Point(86, 83)
        Me.SwLabel13.Name = "SwLabel13"
        Me.SwLabel13.Size = New System.Drawing.Size(89, 24)
        Me.SwLabel13.TabIndex = 4
        Me.SwLabel13.Text = "Provider:"
        Me.SwLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel13.ZControlId = 0
        '
        'dtpTransitionDt
        '
        Me.dtpTransitionDt.Checked = False
        Me.dtpTransitionDt.Location = New System.Drawing.Point(191, 21)
        Me.dtpTransitionDt.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpTransitionDt.Name = "dtpTransitionDt"
        Me.dtpTransitionDt.ShowCheckBox = True
        Me.dtpTransitionDt.Size = New System.Drawing.Size(288, 24)
        Me.dtpTransitionDt.TabIndex = 1
        Me.dtpTransitionDt.ZColumnName = "transition_dt"
        Me.dtpTransitionDt.ZControlId = 0
        Me.dtpTransitionDt.ZIsKey = False
        Me.dtpTransitionDt.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(85, 21)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(61, 23)
        Me.SwLabel2.TabIndex = 0
        Me.SwLabel2.Text = "Date:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'cmbTransitionType
        '
        Me.cmbTransitionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransitionType.Location = New System.Drawing.Point(191, 51)
        Me.cmbTransitionType.Name = "cmbTransitionType"
        Me.cmbTransitionType.Size = New System.Drawing.Size(288, 26)
        Me.cmbTransitionType.TabIndex = 3
        Me.cmbTransitionType.ZColumnName = "transition_type"
        Me.cmbTransitionType.ZComboBoxId = -71
        Me.cmbTransitionType.ZControlId = 0
        Me.cmbTransitionType.ZDataType = Nothing
        Me.cmbTransitionType.ZIsKey = False
        Me.cmbTransitionType.ZTableName = Nothing
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(85, 51)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(88, 23)
        Me.SwLabel4.TabIndex = 2
        Me.SwLabel4.Text = "Type:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'SwCheckBox7
        '
        Me.SwCheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox7.Location = New System.Drawing.Point(191, 147)
        Me.SwCheckBox7.Name = "SwCheckBox7"
        Me.SwCheckBox7.Size = New System.Drawing.Size(247, 25)
        Me.SwCheckBox7.TabIndex = 8
        Me.SwCheckBox7.Text = "Sent electronically"
        Me.SwCheckBox7.UseVisualStyleBackColor = False
        Me.SwCheckBox7.ZCheckedColor = Melralin.Solutions.swWindowControls.swCheckBox.CheckColors.Red
        Me.SwCheckBox7.ZColumnName = "sent_electronic"
        Me.SwCheckBox7.ZControlId = 0
        Me.SwCheckBox7.ZDatabaseValue = Nothing
        Me.SwCheckBox7.ZIsKey = False
        Me.SwCheckBox7.ZSaveValue = "Y"
        Me.SwCheckBox7.ZTableName = Nothing
        '
        'SwCheckBox1
        '
        Me.SwCheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.SwCheckBox1.Location = New System.Drawing.Point(191, 178)
        Me.SwCheckBox1.Name = "SwCheckBox1"
        Me.SwCheckBox1.Size = New System.Drawing.Size(247, 25)
        Me.SwCheckBox1.TabIndex = 9
        Me.SwCheckBox1.Text = "All information present"
        Me.SwCheckBox1.UseVisualStyleBackColor = False
        Me.SwCheckBox1.ZCheckedColor = Melralin.Solutions.swWindowControls.swCheckBox.CheckColors.Red
        Me.SwCheckBox1.ZColumnName = "all_info_present"
        Me.SwCheckBox1.ZControlId = 0
        Me.SwCheckBox1.ZDatabaseValue = Nothing
        Me.SwCheckBox1.ZIsKey = False
        Me.SwCheckBox1.ZSaveValue = "Y"
        Me.SwCheckBox1.ZTableName = Nothing
        '
        'TransitionsOfCareEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 222)
        Me.Controls.Add(Me.SwCheckBox1)
        Me.Controls.Add(Me.SwCheckBox7)
        Me.Controls.Add(Me.cmbTransitionType)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.cmbProvider)
        Me.Controls.Add(Me.SwLabel13)
        Me.Controls.Add(Me.dtpTransitionDt)
        Me.Controls.Add(Me.txtTransitionId)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.txtPatientId)
        Me.Name = "TransitionsOfCareEdit"
        Me.Text = "Transitions Of Care Edit"
        Me.ZTableName = "patient_transition_of_care"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.txtPatientId, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.cmbStatus, 0)
        Me.Controls.SetChildIndex(Me.txtTransitionId, 0)
        Me.Controls.SetChildIndex(Me.dtpTransitionDt, 0)
        Me.Controls.SetChildIndex(Me.SwLabel13, 0)
        Me.Controls.SetChildIndex(Me.cmbProvider, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.cmbTransitionType, 0)
        Me.Controls.SetChildIndex(Me.SwCheckBox7, 0)
        Me.Controls.SetChildIndex(Me.SwCheckBox1, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbStatus As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatientId As swWindowControls.swTextBox
    Friend WithEvents txtTransitionId As swWindowControls.swTextBox
    Friend WithEvents cmbProvider As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel13 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents dtpTransitionDt As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbTransitionType As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwCheckBox7 As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents SwCheckBox1 As Melralin.Solutions.swWindowControls.swCheckBox
End Class
