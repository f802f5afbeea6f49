<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordCommunication
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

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
    Friend WithEvents rbOn As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbOff As Melralin.Solutions.swWindowControls.swRadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblInstructions As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lblClinicalSummary As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lblElectronicCopy As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbVisit As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents dtpRequestDt As Melralin.Solutions.swWindowControls.swDateTimePicker
    Friend WithEvents cbOverride As Melralin.Solutions.swWindowControls.swCheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rbOn = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.rbOff = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.lblInstructions = New Melralin.Solutions.swWindowControls.swLabel
        Me.lblClinicalSummary = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbVisit = New Melralin.Solutions.swWindowControls.swComboBox
        Me.cbOverride = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.lblElectronicCopy = New Melralin.Solutions.swWindowControls.swLabel
        Me.dtpRequestDt = New Melralin.Solutions.swWindowControls.swDateTimePicker
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 259)
        '
        'rbOn
        '
        Me.rbOn.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbOn.BackColor = System.Drawing.Color.Transparent
        Me.rbOn.Location = New System.Drawing.Point(96, 213)
        Me.rbOn.Name = "rbOn"
        Me.rbOn.Size = New System.Drawing.Size(152, 40)
        Me.rbOn.TabIndex = 24
        Me.rbOn.Text = "Record Communication"
        Me.rbOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbOn.UseVisualStyleBackColor = False
        Me.rbOn.ZCheckedColor = 0
        Me.rbOn.ZColumnName = Nothing
        Me.rbOn.ZControlId = 0
        Me.rbOn.ZDatabaseValue = Nothing
        Me.rbOn.ZFamily = 0
        Me.rbOn.ZIsKey = False
        Me.rbOn.ZSaveValue = Nothing
        Me.rbOn.ZTableName = Nothing
        '
        'rbOff
        '
        Me.rbOff.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbOff.BackColor = System.Drawing.Color.Transparent
        Me.rbOff.Location = New System.Drawing.Point(352, 213)
        Me.rbOff.Name = "rbOff"
        Me.rbOff.Size = New System.Drawing.Size(168, 40)
        Me.rbOff.TabIndex = 25
        Me.rbOff.Text = "Do Not Record Communication"
        Me.rbOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbOff.UseVisualStyleBackColor = False
        Me.rbOff.ZCheckedColor = 0
        Me.rbOff.ZColumnName = Nothing
        Me.rbOff.ZControlId = 0
        Me.rbOff.ZDatabaseValue = Nothing
        Me.rbOff.ZFamily = 0
        Me.rbOff.ZIsKey = False
        Me.rbOff.ZSaveValue = Nothing
        Me.rbOff.ZTableName = Nothing
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.Location = New System.Drawing.Point(96, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(440, 122)
        Me.lblInstructions.TabIndex = 34
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInstructions.ZControlId = 0
        '
        'lblClinicalSummary
        '
        Me.lblClinicalSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblClinicalSummary.Location = New System.Drawing.Point(96, 133)
        Me.lblClinicalSummary.Name = "lblClinicalSummary"
        Me.lblClinicalSummary.Size = New System.Drawing.Size(240, 24)
        Me.lblClinicalSummary.TabIndex = 87
        Me.lblClinicalSummary.Text = "Visit to link clinical summary with:"
        Me.lblClinicalSummary.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClinicalSummary.Visible = False
        Me.lblClinicalSummary.ZControlId = 0
        '
        'cmbVisit
        '
        Me.cmbVisit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVisit.Location = New System.Drawing.Point(352, 133)
        Me.cmbVisit.Name = "cmbVisit"
        Me.cmbVisit.Size = New System.Drawing.Size(128, 26)
        Me.cmbVisit.TabIndex = 88
        Me.cmbVisit.ZColumnName = Nothing
        Me.cmbVisit.ZComboBoxId = 0
        Me.cmbVisit.ZControlId = 0
        Me.cmbVisit.ZDataType = Nothing
        Me.cmbVisit.ZIsKey = False
        Me.cmbVisit.ZTableName = Nothing
        '
        'cbOverride
        '
        Me.cbOverride.BackColor = System.Drawing.Color.Transparent
        Me.cbOverride.Location = New System.Drawing.Point(96, 173)
        Me.cbOverride.Name = "cbOverride"
        Me.cbOverride.Size = New System.Drawing.Size(368, 24)
        Me.cbOverride.TabIndex = 89
        Me.cbOverride.Text = "Vacation Override - use if a public holiday ocurred"
        Me.cbOverride.UseVisualStyleBackColor = False
        Me.cbOverride.ZCheckedColor = 0
        Me.cbOverride.ZColumnName = "use_unc_paths"
        Me.cbOverride.ZControlId = 0
        Me.cbOverride.ZDatabaseValue = Nothing
        Me.cbOverride.ZIsKey = False
        Me.cbOverride.ZSaveValue = "Y"
        Me.cbOverride.ZTableName = Nothing
        '
        'lblElectronicCopy
        '
        Me.lblElectronicCopy.BackColor = System.Drawing.Color.Transparent
        Me.lblElectronicCopy.Location = New System.Drawing.Point(96, 133)
        Me.lblElectronicCopy.Name = "lblElectronicCopy"
        Me.lblElectronicCopy.Size = New System.Drawing.Size(240, 24)
        Me.lblElectronicCopy.TabIndex = 90
        Me.lblElectronicCopy.Text = "Date electronic copy requested:"
        Me.lblElectronicCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblElectronicCopy.Visible = False
        Me.lblElectronicCopy.ZControlId = 0
        '
        'dtpRequestDt
        '
        Me.dtpRequestDt.Checked = False
        Me.dtpRequestDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRequestDt.Location = New System.Drawing.Point(352, 133)
        Me.dtpRequestDt.MinDate = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.dtpRequestDt.Name = "dtpRequestDt"
        Me.dtpRequestDt.Size = New System.Drawing.Size(176, 24)
        Me.dtpRequestDt.TabIndex = 91
        Me.dtpRequestDt.ZColumnName = Nothing
        Me.dtpRequestDt.ZControlId = 0
        Me.dtpRequestDt.ZIsKey = False
        Me.dtpRequestDt.ZTableName = Nothing
        '
        'RecordCommunication
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(554, 259)
        Me.Controls.Add(Me.dtpRequestDt)
        Me.Controls.Add(Me.lblElectronicCopy)
        Me.Controls.Add(Me.cbOverride)
        Me.Controls.Add(Me.cmbVisit)
        Me.Controls.Add(Me.lblClinicalSummary)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.rbOn)
        Me.Controls.Add(Me.rbOff)
        Me.Name = "RecordCommunication"
        Me.Text = "Record Communication"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.rbOff, 0)
        Me.Controls.SetChildIndex(Me.rbOn, 0)
        Me.Controls.SetChildIndex(Me.lblInstructions, 0)
        Me.Controls.SetChildIndex(Me.lblClinicalSummary, 0)
        Me.Controls.SetChildIndex(Me.cmbVisit, 0)
        Me.Controls.SetChildIndex(Me.cbOverride, 0)
        Me.Controls.SetChildIndex(Me.lblElectronicCopy, 0)
        Me.Controls.SetChildIndex(Me.dtpRequestDt, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
