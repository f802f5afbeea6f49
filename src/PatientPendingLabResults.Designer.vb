Partial Class PatientPendingLabResults
    Inherits swfrmStandard.swfrmStandard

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

    Friend WithEvents btnNew As swWindowControls.swButtonGeneric
    Friend WithEvents btnEdit As swWindowControls.swButtonGeneric
    Friend WithEvents pbViewDetails As swWindowControls.swButtonGeneric
    Friend WithEvents fgPendingLabs As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbLinkResults As swWindowControls.swButtonGeneric
    Friend WithEvents pbSelect As swWindowControls.swButtonGeneric

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientPendingLabResults))
        Me.pbViewDetails = New Melralin.SOLUTIONS.swWindowControls.swButtonGeneric
        Me.pbSelect = New Melralin.SOLUTIONS.swWindowControls.swButtonGeneric
        Me.fgPendingLabs = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbLinkResults = New Melralin.SOLUTIONS.swWindowControls.swButtonGeneric
        Me.btnEdit = New Melralin.SOLUTIONS.swWindowControls.swButtonGeneric
        Me.btnNew = New Melralin.SOLUTIONS.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgPendingLabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.btnNew)
        Me.pnlStandard.Controls.Add(Me.btnEdit)
        Me.pnlStandard.Controls.Add(Me.pbLinkResults)
        Me.pnlStandard.Controls.Add(Me.pbSelect)
        Me.pnlStandard.Controls.Add(Me.pbViewDetails)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 484)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbViewDetails, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbSelect, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbLinkResults, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnEdit, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnNew, 0)
        '
        'pbViewDetails
        '
        Me.pbViewDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbViewDetails.Location = New System.Drawing.Point(8, 188)
        Me.pbViewDetails.Name = "pbViewDetails"
        Me.pbViewDetails.Size = New System.Drawing.Size(64, 64)
        Me.pbViewDetails.TabIndex = 8
        Me.pbViewDetails.Text = "View Details"
        Me.pbViewDetails.ZControlId = 0
        '
        'pbSelect
        '
        Me.pbSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbSelect.Location = New System.Drawing.Point(8, 120)
        Me.pbSelect.Name = "pbSelect"
        Me.pbSelect.Size = New System.Drawing.Size(64, 64)
        Me.pbSelect.TabIndex = 9
        Me.pbSelect.Text = "Select"
        Me.pbSelect.ZControlId = 0
        '
        'fgPendingLabs
        '
        Me.fgPendingLabs.AllowEditing = False
        Me.fgPendingLabs.ColumnInfo = resources.GetString("fgPendingLabs.ColumnInfo")
        Me.fgPendingLabs.ExtendLastCol = True
        Me.fgPendingLabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgPendingLabs.Location = New System.Drawing.Point(86, 8)
        Me.fgPendingLabs.Name = "fgPendingLabs"
        Me.fgPendingLabs.Rows.Count = 1
        Me.fgPendingLabs.Rows.DefaultSize = 25
        Me.fgPendingLabs.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgPendingLabs.Size = New System.Drawing.Size(937, 472)
        Me.fgPendingLabs.StyleInfo = resources.GetString("fgPendingLabs.StyleInfo")
        Me.fgPendingLabs.TabIndex = 9
        '
        'pbLinkResults
        '
        Me.pbLinkResults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbLinkResults.Location = New System.Drawing.Point(8, 392)
        Me.pbLinkResults.Name = "pbLinkResults"
        Me.pbLinkResults.Size = New System.Drawing.Size(64, 64)
        Me.pbLinkResults.TabIndex = 10
        Me.pbLinkResults.Text = "Link Results"
        Me.pbLinkResults.ZControlId = 0
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(8, 324)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 64)
        Me.btnEdit.TabIndex = 11
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.Visible = False
        Me.btnEdit.ZControlId = 0
        '
        'btnNew
        '
        Me.btnNew.Enabled = False
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(8, 256)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(64, 64)
        Me.btnNew.TabIndex = 12
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        Me.btnNew.ZControlId = 0
        '
        'PatientPendingLabResults
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(1026, 484)
        Me.Controls.Add(Me.fgPendingLabs)
        Me.Name = "PatientPendingLabResults"
        Me.Text = "Patient Pending Lab Results"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgPendingLabs, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgPendingLabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
