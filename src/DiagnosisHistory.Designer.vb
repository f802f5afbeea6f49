Partial Class DiagnosisHistory
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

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

    Friend WithEvents fgDiagnosisHistory As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents rbSnomed As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents rbICD As Melralin.Solutions.swWindowControls.swRadioButton
    Friend WithEvents fgSnomedDiagnosis As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbIncludeRemoved As Melralin.Solutions.swWindowControls.swCheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiagnosisHistory))
        Me.fgDiagnosisHistory = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbIncludeRemoved = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.rbSnomed = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.rbICD = New Melralin.Solutions.swWindowControls.swRadioButton
        Me.fgSnomedDiagnosis = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgDiagnosisHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgSnomedDiagnosis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 432)
        '
        'fgDiagnosisHistory
        '
        Me.fgDiagnosisHistory.ColumnInfo = resources.GetString("fgDiagnosisHistory.ColumnInfo")
        Me.fgDiagnosisHistory.ExtendLastCol = True
        Me.fgDiagnosisHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgDiagnosisHistory.Location = New System.Drawing.Point(88, 33)
        Me.fgDiagnosisHistory.Name = "fgDiagnosisHistory"
        Me.fgDiagnosisHistory.Rows.Count = 1
        Me.fgDiagnosisHistory.Rows.DefaultSize = 25
        Me.fgDiagnosisHistory.Size = New System.Drawing.Size(924, 392)
        Me.fgDiagnosisHistory.StyleInfo = resources.GetString("fgDiagnosisHistory.StyleInfo")
        Me.fgDiagnosisHistory.TabIndex = 20
        '
        'cbIncludeRemoved
        '
        Me.cbIncludeRemoved.BackColor = System.Drawing.Color.Transparent
        Me.cbIncludeRemoved.Location = New System.Drawing.Point(696, 4)
        Me.cbIncludeRemoved.Name = "cbIncludeRemoved"
        Me.cbIncludeRemoved.Size = New System.Drawing.Size(272, 24)
        Me.cbIncludeRemoved.TabIndex = 21
        Me.cbIncludeRemoved.Text = "Include removed diagnosis"
        Me.cbIncludeRemoved.UseVisualStyleBackColor = False
        Me.cbIncludeRemoved.ZCheckedColor = 0
        Me.cbIncludeRemoved.ZColumnName = ""
        Me.cbIncludeRemoved.ZControlId = 0
        Me.cbIncludeRemoved.ZDatabaseValue = Nothing
        Me.cbIncludeRemoved.ZIsKey = False
        Me.cbIncludeRemoved.ZSaveValue = "Y"
        Me.cbIncludeRemoved.ZTableName = Nothing
        '
        'rbSnomed
        '
        Me.rbSnomed.BackColor = System.Drawing.Color.Transparent
        Me.rbSnomed.Location = New System.Drawing.Point(242, 3)
        Me.rbSnomed.Name = "rbSnomed"
        Me.rbSnomed.Size = New System.Drawing.Size(136, 24)
        Me.rbSnomed.TabIndex = 23
        Me.rbSnomed.Text = "SNOMed"
        Me.rbSnomed.UseVisualStyleBackColor = False
        Me.rbSnomed.ZCheckedColor = 0
        Me.rbSnomed.ZColumnName = ""
        Me.rbSnomed.ZControlId = 0
        Me.rbSnomed.ZDatabaseValue = ""
        Me.rbSnomed.ZFamily = 0
        Me.rbSnomed.ZIsKey = False
        Me.rbSnomed.ZSaveValue = ""
        Me.rbSnomed.ZTableName = Nothing
        '
        'rbICD
        '
        Me.rbICD.BackColor = System.Drawing.Color.Transparent
        Me.rbICD.Location = New System.Drawing.Point(106, 3)
        Me.rbICD.Name = "rbICD"
        Me.rbICD.Size = New System.Drawing.Size(120, 24)
        Me.rbICD.TabIndex = 22
        Me.rbICD.Text = "ICD"
        Me.rbICD.UseVisualStyleBackColor = False
        Me.rbICD.ZCheckedColor = 0
        Me.rbICD.ZColumnName = ""
        Me.rbICD.ZControlId = 0
        Me.rbICD.ZDatabaseValue = ""
        Me.rbICD.ZFamily = 1
        Me.rbICD.ZIsKey = False
        Me.rbICD.ZSaveValue = ""
        Me.rbICD.ZTableName = Nothing
        '
        'fgSnomedDiagnosis
        '
        Me.fgSnomedDiagnosis.AutoResize = True
        Me.fgSnomedDiagnosis.ColumnInfo = resources.GetString("fgSnomedDiagnosis.ColumnInfo")
        Me.fgSnomedDiagnosis.ExtendLastCol = True
        Me.fgSnomedDiagnosis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgSnomedDiagnosis.Location = New System.Drawing.Point(86, 34)
        Me.fgSnomedDiagnosis.Name = "fgSnomedDiagnosis"
        Me.fgSnomedDiagnosis.Rows.Count = 1
        Me.fgSnomedDiagnosis.Rows.DefaultSize = 25
        Me.fgSnomedDiagnosis.Size = New System.Drawing.Size(924, 392)
        Me.fgSnomedDiagnosis.StyleInfo = resources.GetString("fgSnomedDiagnosis.StyleInfo")
        Me.fgSnomedDiagnosis.TabIndex = 24
        '
        'DiagnosisHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(1012, 432)
        Me.Controls.Add(Me.fgSnomedDiagnosis)
        Me.Controls.Add(Me.rbSnomed)
        Me.Controls.Add(Me.rbICD)
        Me.Controls.Add(Me.cbIncludeRemoved)
        Me.Controls.Add(Me.fgDiagnosisHistory)
        Me.Name = "DiagnosisHistory"
        Me.Text = "Diagnosis History"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgDiagnosisHistory, 0)
        Me.Controls.SetChildIndex(Me.cbIncludeRemoved, 0)
        Me.Controls.SetChildIndex(Me.rbICD, 0)
        Me.Controls.SetChildIndex(Me.rbSnomed, 0)
        Me.Controls.SetChildIndex(Me.fgSnomedDiagnosis, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgDiagnosisHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgSnomedDiagnosis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
