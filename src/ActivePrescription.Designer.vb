Partial Class ActivePrescription
	Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents fgActiveMedication As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents cbIncludeStopped As Melralin.Solutions.swWindowControls.swCheckBox
	Friend WithEvents pbManage As Melralin.Solutions.swWindowControls.swButtonGeneric
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> _
	 Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivePrescription))
        Me.fgActiveMedication = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cbIncludeStopped = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.pbManage = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.cmbProvider = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.lblRcopiaProvider = New System.Windows.Forms.Label()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgActiveMedication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbManage)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 488)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbManage, 0)
        '
        'fgActiveMedication
        '
        Me.fgActiveMedication.AllowEditing = False
        Me.fgActiveMedication.ColumnInfo = resources.GetString("fgActiveMedication.ColumnInfo")
        Me.fgActiveMedication.ExtendLastCol = True
        Me.fgActiveMedication.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgActiveMedication.Location = New System.Drawing.Point(80, 32)
        Me.fgActiveMedication.Name = "fgActiveMedication"
        Me.fgActiveMedication.Rows.Count = 1
        Me.fgActiveMedication.Rows.DefaultSize = 25
        Me.fgActiveMedication.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgActiveMedication.Size = New System.Drawing.Size(920, 448)
        Me.fgActiveMedication.StyleInfo = resources.GetString("fgActiveMedication.StyleInfo")
        Me.fgActiveMedication.TabIndex = 8
        '
        'cbIncludeStopped
        '
        Me.cbIncludeStopped.BackColor = System.Drawing.Color.Transparent
        Me.cbIncludeStopped.Location = New System.Drawing.Point(792, 8)
        Me.cbIncludeStopped.Name = "cbIncludeStopped"
        Me.cbIncludeStopped.Size = New System.Drawing.Size(224, 24)
        Me.cbIncludeStopped.TabIndex = 13
        Me.cbIncludeStopped.Text = "Include stopped medications"
        Me.cbIncludeStopped.UseVisualStyleBackColor = False
        Me.cbIncludeStopped.ZCheckedColor = 0
        Me.cbIncludeStopped.ZColumnName = "popup_contra_indications"
        Me.cbIncludeStopped.ZControlId = 0
        Me.cbIncludeStopped.ZDatabaseValue = Nothing
        Me.cbIncludeStopped.ZIsKey = False
        Me.cbIncludeStopped.ZSaveValue = "Y"
        Me.cbIncludeStopped.ZTableName = Nothing
        '
        'pbManage
        '
        Me.pbManage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbManage.Location = New System.Drawing.Point(8, 136)
        Me.pbManage.Name = "pbManage"
        Me.pbManage.Size = New System.Drawing.Size(64, 64)
        Me.pbManage.TabIndex = 6
        Me.pbManage.Text = "Manage"
        Me.pbManage.ZControlId = 0
        '
        'cmbProvider
        '
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(216, 4)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.Size = New System.Drawing.Size(184, 26)
        Me.cmbProvider.TabIndex = 18
        Me.cmbProvider.ZColumnName = "provider_id"
        Me.cmbProvider.ZComboBoxId = 39
        Me.cmbProvider.ZControlId = 0
        Me.cmbProvider.ZDataType = "Number"
        Me.cmbProvider.ZIsKey = False
        Me.cmbProvider.ZTableName = Nothing
        '
        'lblRcopiaProvider
        '
        Me.lblRcopiaProvider.BackColor = System.Drawing.Color.Transparent
        Me.lblRcopiaProvider.Location = New System.Drawing.Point(88, 8)
        Me.lblRcopiaProvider.Name = "lblRcopiaProvider"
        Me.lblRcopiaProvider.Size = New System.Drawing.Size(128, 23)
        Me.lblRcopiaProvider.TabIndex = 17
        Me.lblRcopiaProvider.Text = "Rcopia Provider:"
        '
        'ActivePrescription
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(1010, 488)
        Me.Controls.Add(Me.cmbProvider)
        Me.Controls.Add(Me.lblRcopiaProvider)
        Me.Controls.Add(Me.cbIncludeStopped)
        Me.Controls.Add(Me.fgActiveMedication)
        Me.Name = "ActivePrescription"
        Me.Text = "Patient Medications"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgActiveMedication, 0)
        Me.Controls.SetChildIndex(Me.cbIncludeStopped, 0)
        Me.Controls.SetChildIndex(Me.lblRcopiaProvider, 0)
        Me.Controls.SetChildIndex(Me.cmbProvider, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgActiveMedication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbProvider As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblRcopiaProvider As System.Windows.Forms.Label

End Class
