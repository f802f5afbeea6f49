<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReconciliateCDA
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.btnMed = New System.Windows.Forms.Button()
        Me.btnMedAll = New System.Windows.Forms.Button()
        Me.btnProblems = New System.Windows.Forms.Button()
        Me.btnLabResults = New System.Windows.Forms.Button()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 220)
        '
        'btnMed
        '
        Me.btnMed.Location = New System.Drawing.Point(97, 22)
        Me.btnMed.Name = "btnMed"
        Me.btnMed.Size = New System.Drawing.Size(272, 40)
        Me.btnMed.TabIndex = 6
        Me.btnMed.Text = "Medications"
        Me.btnMed.UseVisualStyleBackColor = True
        '
        'btnMedAll
        '
        Me.btnMedAll.Location = New System.Drawing.Point(97, 68)
        Me.btnMedAll.Name = "btnMedAll"
        Me.btnMedAll.Size = New System.Drawing.Size(272, 40)
        Me.btnMedAll.TabIndex = 7
        Me.btnMedAll.Text = "Meddication Allergies"
        Me.btnMedAll.UseVisualStyleBackColor = True
        '
        'btnProblems
        '
        Me.btnProblems.Location = New System.Drawing.Point(97, 114)
        Me.btnProblems.Name = "btnProblems"
        Me.btnProblems.Size = New System.Drawing.Size(272, 40)
        Me.btnProblems.TabIndex = 8
        Me.btnProblems.Text = "Problems/Diagnosis"
        Me.btnProblems.UseVisualStyleBackColor = True
        '
        'btnLabResults
        '
        Me.btnLabResults.Location = New System.Drawing.Point(97, 160)
        Me.btnLabResults.Name = "btnLabResults"
        Me.btnLabResults.Size = New System.Drawing.Size(272, 40)
        Me.btnLabResults.TabIndex = 9
        Me.btnLabResults.Text = "Lab Results"
        Me.btnLabResults.UseVisualStyleBackColor = True
        Me.btnLabResults.Visible = False
        '
        'ReconciliateCDA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 220)
        Me.Controls.Add(Me.btnLabResults)
        Me.Controls.Add(Me.btnProblems)
        Me.Controls.Add(Me.btnMedAll)
        Me.Controls.Add(Me.btnMed)
        Me.Name = "ReconciliateCDA"
        Me.Text = "Reconciliation"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.btnMed, 0)
        Me.Controls.SetChildIndex(Me.btnMedAll, 0)
        Me.Controls.SetChildIndex(Me.btnProblems, 0)
        Me.Controls.SetChildIndex(Me.btnLabResults, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnMed As System.Windows.Forms.Button
    Friend WithEvents btnMedAll As System.Windows.Forms.Button
    Friend WithEvents btnProblems As System.Windows.Forms.Button
    Friend WithEvents btnLabResults As System.Windows.Forms.Button
End Class
