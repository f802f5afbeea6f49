Partial Class PatientLabResults
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    ' Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Friend WithEvents pbNotes As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbSpecimen As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbLabDetails As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbNew As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbEdit As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents fgLabResults As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbImport As Melralin.Solutions.swWindowControls.swButtonGeneric
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientLabResults))
        Me.pbNew = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbEdit = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbImport = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.fgLabResults = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbLabDetails = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbSpecimen = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbNotes = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgLabResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbNotes)
        Me.pnlStandard.Controls.Add(Me.pbSpecimen)
        Me.pnlStandard.Controls.Add(Me.pbLabDetails)
        Me.pnlStandard.Controls.Add(Me.pbImport)
        Me.pnlStandard.Controls.Add(Me.pbEdit)
        Me.pnlStandard.Controls.Add(Me.pbRemove)
        Me.pnlStandard.Controls.Add(Me.pbNew)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 511)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbNew, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbRemove, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbEdit, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbImport, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbLabDetails, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbSpecimen, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbNotes, 0)
        '
        'pbNew
        '
        Me.pbNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbNew.Location = New System.Drawing.Point(8, 399)
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Size = New System.Drawing.Size(64, 64)
        Me.pbNew.TabIndex = 6
        Me.pbNew.Text = "New"
        Me.pbNew.Visible = False
        Me.pbNew.ZControlId = 0
        '
        'pbEdit
        '
        Me.pbEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbEdit.Location = New System.Drawing.Point(8, 424)
        Me.pbEdit.Name = "pbEdit"
        Me.pbEdit.Size = New System.Drawing.Size(64, 64)
        Me.pbEdit.TabIndex = 7
        Me.pbEdit.Text = "Edit"
        Me.pbEdit.Visible = False
        Me.pbEdit.ZControlId = 0
        '
        'pbRemove
        '
        Me.pbRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbRemove.Location = New System.Drawing.Point(8, 444)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(64, 64)
        Me.pbRemove.TabIndex = 8
        Me.pbRemove.Text = "Remove"
        Me.pbRemove.Visible = False
        Me.pbRemove.ZControlId = 0
        '
        'pbImport
        '
        Me.pbImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbImport.Location = New System.Drawing.Point(8, 390)
        Me.pbImport.Name = "pbImport"
        Me.pbImport.Size = New System.Drawing.Size(64, 64)
        Me.pbImport.TabIndex = 9
        Me.pbImport.Text = "Import"
        Me.pbImport.Visible = False
        Me.pbImport.ZControlId = 0
        '
        'fgLabResults
        '
        Me.fgLabResults.AllowEditing = False
        Me.fgLabResults.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgLabResults.ColumnInfo = resources.GetString("fgLabResults.ColumnInfo")
        Me.fgLabResults.ExtendLastCol = True
        Me.fgLabResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgLabResults.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgLabResults.Location = New System.Drawing.Point(86, 8)
        Me.fgLabResults.Name = "fgLabResults"
        Me.fgLabResults.Rows.Count = 1
        Me.fgLabResults.Rows.DefaultSize = 25
        Me.fgLabResults.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgLabResults.Size = New System.Drawing.Size(926, 503)
        Me.fgLabResults.StyleInfo = resources.GetString("fgLabResults.StyleInfo")
        Me.fgLabResults.TabIndex = 10
        '
        'pbLabDetails
        '
        Me.pbLabDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbLabDetails.Location = New System.Drawing.Point(8, 103)
        Me.pbLabDetails.Name = "pbLabDetails"
        Me.pbLabDetails.Size = New System.Drawing.Size(64, 64)
        Me.pbLabDetails.TabIndex = 10
        Me.pbLabDetails.Text = "Details"
        Me.pbLabDetails.ZControlId = 0
        '
        'pbSpecimen
        '
        Me.pbSpecimen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbSpecimen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbSpecimen.Location = New System.Drawing.Point(8, 173)
        Me.pbSpecimen.Name = "pbSpecimen"
        Me.pbSpecimen.Size = New System.Drawing.Size(64, 64)
        Me.pbSpecimen.TabIndex = 11
        Me.pbSpecimen.Text = "Specimen"
        Me.pbSpecimen.ZControlId = 0
        '
        'pbNotes
        '
        Me.pbNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbNotes.Location = New System.Drawing.Point(8, 243)
        Me.pbNotes.Name = "pbNotes"
        Me.pbNotes.Size = New System.Drawing.Size(64, 64)
        Me.pbNotes.TabIndex = 12
        Me.pbNotes.Text = "Notes"
        Me.pbNotes.ZControlId = 0
        '
        'PatientLabResults
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(1014, 511)
        Me.Controls.Add(Me.fgLabResults)
        Me.Name = "PatientLabResults"
        Me.Text = "Patient Lab Results"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgLabResults, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgLabResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
