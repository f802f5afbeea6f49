<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientOrthotics
    Inherits melralin.solutions.swfrmStandard.swfrmStandard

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
    Friend WithEvents fgAct As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pbEdit As melralin.solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbNew As melralin.solutions.swWindowControls.swButtonGeneric
    Friend WithEvents fgOrthotics As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbPrint As melralin.solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbPrintExam As melralin.solutions.swWindowControls.swButtonGeneric
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientOrthotics))
        Me.pbEdit = New melralin.solutions.swWindowControls.swButtonGeneric
        Me.pbNew = New melralin.solutions.swWindowControls.swButtonGeneric
        Me.fgOrthotics = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbPrint = New melralin.solutions.swWindowControls.swButtonGeneric
        Me.fgAct = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbPrintExam = New melralin.solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgOrthotics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgAct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbPrintExam)
        Me.pnlStandard.Controls.Add(Me.pbPrint)
        Me.pnlStandard.Controls.Add(Me.pbEdit)
        Me.pnlStandard.Controls.Add(Me.pbNew)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 488)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbNew, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbEdit, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbPrint, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbPrintExam, 0)
        '
        'pbEdit
        '
        Me.pbEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbEdit.Location = New System.Drawing.Point(8, 175)
        Me.pbEdit.Name = "pbEdit"
        Me.pbEdit.Size = New System.Drawing.Size(64, 64)
        Me.pbEdit.TabIndex = 2
        Me.pbEdit.Text = "Edit"
        Me.pbEdit.ZControlId = 0
        '
        'pbNew
        '
        Me.pbNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbNew.Location = New System.Drawing.Point(8, 103)
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Size = New System.Drawing.Size(64, 64)
        Me.pbNew.TabIndex = 1
        Me.pbNew.Text = "New"
        Me.pbNew.ZControlId = 0
        '
        'fgOrthotics
        '
        Me.fgOrthotics.AllowEditing = False
        Me.fgOrthotics.ColumnInfo = resources.GetString("fgOrthotics.ColumnInfo")
        Me.fgOrthotics.ExtendLastCol = True
        Me.fgOrthotics.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgOrthotics.Location = New System.Drawing.Point(80, 8)
        Me.fgOrthotics.Name = "fgOrthotics"
        Me.fgOrthotics.Rows.Count = 1
        Me.fgOrthotics.Rows.DefaultSize = 25
        Me.fgOrthotics.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgOrthotics.Size = New System.Drawing.Size(752, 472)
        Me.fgOrthotics.StyleInfo = resources.GetString("fgOrthotics.StyleInfo")
        Me.fgOrthotics.TabIndex = 0
        '
        'pbPrint
        '
        Me.pbPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbPrint.Location = New System.Drawing.Point(8, 344)
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Size = New System.Drawing.Size(64, 64)
        Me.pbPrint.TabIndex = 3
        Me.pbPrint.Text = "Print Orthotic Order"
        Me.pbPrint.ZControlId = 0
        '
        'fgAct
        '
        Me.fgAct.AllowEditing = False
        Me.fgAct.ColumnInfo = resources.GetString("fgAct.ColumnInfo")
        Me.fgAct.ExtendLastCol = True
        Me.fgAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgAct.Location = New System.Drawing.Point(80, 8)
        Me.fgAct.Name = "fgAct"
        Me.fgAct.Rows.Count = 1
        Me.fgAct.Rows.DefaultSize = 25
        Me.fgAct.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgAct.Size = New System.Drawing.Size(920, 472)
        Me.fgAct.StyleInfo = resources.GetString("fgAct.StyleInfo")
        Me.fgAct.TabIndex = 8
        '
        'pbPrintExam
        '
        Me.pbPrintExam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbPrintExam.Location = New System.Drawing.Point(8, 414)
        Me.pbPrintExam.Name = "pbPrintExam"
        Me.pbPrintExam.Size = New System.Drawing.Size(64, 64)
        Me.pbPrintExam.TabIndex = 4
        Me.pbPrintExam.Text = "Print Exam"
        Me.pbPrintExam.ZControlId = 0
        '
        'PatientOrthotics
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(839, 488)
        Me.Controls.Add(Me.fgOrthotics)
        Me.Name = "PatientOrthotics"
        Me.Text = "Patient Orthotics"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgOrthotics, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgOrthotics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgAct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
