Partial Class PatientVaccinations
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents pbNew As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents fgVaccinations As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbEdit As Melralin.Solutions.swWindowControls.swButtonGeneric
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientVaccinations))
        Me.pbNew = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.fgVaccinations = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbEdit = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgVaccinations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbEdit)
        Me.pnlStandard.Controls.Add(Me.pbNew)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 444)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbNew, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbEdit, 0)
        '
        'pbNew
        '
        Me.pbNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbNew.Location = New System.Drawing.Point(8, 103)
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Size = New System.Drawing.Size(64, 64)
        Me.pbNew.TabIndex = 3
        Me.pbNew.Text = "New"
        Me.pbNew.ZControlId = 0
        '
        'fgVaccinations
        '
        Me.fgVaccinations.AllowEditing = False
        Me.fgVaccinations.ColumnInfo = resources.GetString("fgVaccinations.ColumnInfo")
        Me.fgVaccinations.ExtendLastCol = True
        Me.fgVaccinations.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgVaccinations.Location = New System.Drawing.Point(88, 8)
        Me.fgVaccinations.Name = "fgVaccinations"
        Me.fgVaccinations.Rows.Count = 1
        Me.fgVaccinations.Rows.DefaultSize = 25
        Me.fgVaccinations.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgVaccinations.Size = New System.Drawing.Size(912, 424)
        Me.fgVaccinations.StyleInfo = resources.GetString("fgVaccinations.StyleInfo")
        Me.fgVaccinations.TabIndex = 8
        '
        'pbEdit
        '
        Me.pbEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbEdit.Location = New System.Drawing.Point(8, 184)
        Me.pbEdit.Name = "pbEdit"
        Me.pbEdit.Size = New System.Drawing.Size(64, 64)
        Me.pbEdit.TabIndex = 4
        Me.pbEdit.Text = "Edit"
        Me.pbEdit.ZControlId = 0
        '
        'PatientVaccinations
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(1010, 444)
        Me.Controls.Add(Me.fgVaccinations)
        Me.Name = "PatientVaccinations"
        Me.Text = "Patient Vaccinations"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgVaccinations, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgVaccinations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
