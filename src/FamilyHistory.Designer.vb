<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FamilyHistory
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FamilyHistory))
        Me.fgFamilyHistory = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbManage = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgFamilyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbManage)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 321)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbManage, 0)
        '
        'fgFamilyHistory
        '
        Me.fgFamilyHistory.AllowEditing = False
        Me.fgFamilyHistory.ColumnInfo = resources.GetString("fgFamilyHistory.ColumnInfo")
        Me.fgFamilyHistory.ExtendLastCol = True
        Me.fgFamilyHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgFamilyHistory.Location = New System.Drawing.Point(86, 8)
        Me.fgFamilyHistory.Name = "fgFamilyHistory"
        Me.fgFamilyHistory.Rows.Count = 1
        Me.fgFamilyHistory.Rows.DefaultSize = 25
        Me.fgFamilyHistory.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgFamilyHistory.Size = New System.Drawing.Size(816, 305)
        Me.fgFamilyHistory.StyleInfo = resources.GetString("fgFamilyHistory.StyleInfo")
        Me.fgFamilyHistory.TabIndex = 21
        '
        'pbManage
        '
        Me.pbManage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbManage.Location = New System.Drawing.Point(8, 96)
        Me.pbManage.Name = "pbManage"
        Me.pbManage.Size = New System.Drawing.Size(64, 64)
        Me.pbManage.TabIndex = 6
        Me.pbManage.Text = "Manage"
        Me.pbManage.ZControlId = 0
        '
        'FamilyHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 321)
        Me.Controls.Add(Me.fgFamilyHistory)
        Me.Name = "FamilyHistory"
        Me.Text = "Family History"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgFamilyHistory, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgFamilyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fgFamilyHistory As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbManage As Melralin.Solutions.swWindowControls.swButtonGeneric
End Class
