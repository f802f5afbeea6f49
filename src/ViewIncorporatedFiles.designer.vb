<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewIncorporatedFiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewIncorporatedFiles))
        Me.btnView = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.btnRecon = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.fgIncorporated = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnRemove = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgIncorporated, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.btnRemove)
        Me.pnlStandard.Controls.Add(Me.btnRecon)
        Me.pnlStandard.Controls.Add(Me.btnView)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnView, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnRecon, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnRemove, 0)
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnView.Location = New System.Drawing.Point(8, 86)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(64, 64)
        Me.btnView.TabIndex = 14
        Me.btnView.Text = "View"
        Me.btnView.ZControlId = 0
        '
        'btnRecon
        '
        Me.btnRecon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecon.Location = New System.Drawing.Point(8, 156)
        Me.btnRecon.Name = "btnRecon"
        Me.btnRecon.Size = New System.Drawing.Size(64, 64)
        Me.btnRecon.TabIndex = 15
        Me.btnRecon.Text = "Recon"
        Me.btnRecon.ZControlId = 0
        '
        'fgIncorporated
        '
        Me.fgIncorporated.AllowEditing = False
        Me.fgIncorporated.ColumnInfo = resources.GetString("fgIncorporated.ColumnInfo")
        Me.fgIncorporated.ExtendLastCol = True
        Me.fgIncorporated.Location = New System.Drawing.Point(78, 3)
        Me.fgIncorporated.Name = "fgIncorporated"
        Me.fgIncorporated.Rows.DefaultSize = 23
        Me.fgIncorporated.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgIncorporated.Size = New System.Drawing.Size(566, 339)
        Me.fgIncorporated.StyleInfo = resources.GetString("fgIncorporated.StyleInfo")
        Me.fgIncorporated.TabIndex = 6
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(8, 226)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(64, 64)
        Me.btnRemove.TabIndex = 16
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.ZControlId = 0
        '
        'ViewIncorporatedFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 342)
        Me.Controls.Add(Me.fgIncorporated)
        Me.Name = "ViewIncorporatedFiles"
        Me.Text = "View Incorporated Files"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgIncorporated, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgIncorporated, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnView As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents btnRecon As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents fgIncorporated As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnRemove As Melralin.Solutions.swWindowControls.swButtonGeneric
End Class
