<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MergeMedicationAllergiesCCDA
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MergeMedicationAllergiesCCDA))
        Me.btnFileDown = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.btnCurrentDown = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.btnUp = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.fgCurrent = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgFile = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgNew = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRcopiaProvider = New System.Windows.Forms.Label()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 517)
        '
        'btnFileDown
        '
        Me.btnFileDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFileDown.Image = CType(resources.GetObject("btnFileDown.Image"), System.Drawing.Image)
        Me.btnFileDown.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFileDown.Location = New System.Drawing.Point(748, 244)
        Me.btnFileDown.Name = "btnFileDown"
        Me.btnFileDown.Size = New System.Drawing.Size(64, 48)
        Me.btnFileDown.TabIndex = 21
        Me.btnFileDown.Text = "Down"
        Me.btnFileDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFileDown.ZControlId = 0
        '
        'btnCurrentDown
        '
        Me.btnCurrentDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCurrentDown.Image = CType(resources.GetObject("btnCurrentDown.Image"), System.Drawing.Image)
        Me.btnCurrentDown.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCurrentDown.Location = New System.Drawing.Point(86, 244)
        Me.btnCurrentDown.Name = "btnCurrentDown"
        Me.btnCurrentDown.Size = New System.Drawing.Size(64, 48)
        Me.btnCurrentDown.TabIndex = 20
        Me.btnCurrentDown.Text = "Down"
        Me.btnCurrentDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCurrentDown.ZControlId = 0
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUp.Location = New System.Drawing.Point(418, 244)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(64, 48)
        Me.btnUp.TabIndex = 19
        Me.btnUp.Text = "Up"
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUp.ZControlId = 0
        '
        'fgCurrent
        '
        Me.fgCurrent.AllowEditing = False
        Me.fgCurrent.ColumnInfo = resources.GetString("fgCurrent.ColumnInfo")
        Me.fgCurrent.ExtendLastCol = True
        Me.fgCurrent.Location = New System.Drawing.Point(86, 37)
        Me.fgCurrent.Name = "fgCurrent"
        Me.fgCurrent.Rows.DefaultSize = 23
        Me.fgCurrent.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgCurrent.Size = New System.Drawing.Size(354, 201)
        Me.fgCurrent.StyleInfo = resources.GetString("fgCurrent.StyleInfo")
        Me.fgCurrent.TabIndex = 16
        '
        'fgFile
        '
        Me.fgFile.AllowEditing = False
        Me.fgFile.ColumnInfo = resources.GetString("fgFile.ColumnInfo")
        Me.fgFile.ExtendLastCol = True
        Me.fgFile.Location = New System.Drawing.Point(458, 37)
        Me.fgFile.Name = "fgFile"
        Me.fgFile.Rows.DefaultSize = 23
        Me.fgFile.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgFile.Size = New System.Drawing.Size(354, 201)
        Me.fgFile.StyleInfo = resources.GetString("fgFile.StyleInfo")
        Me.fgFile.TabIndex = 22
        '
        'fgNew
        '
        Me.fgNew.AllowEditing = False
        Me.fgNew.ColumnInfo = resources.GetString("fgNew.ColumnInfo")
        Me.fgNew.ExtendLastCol = True
        Me.fgNew.Location = New System.Drawing.Point(86, 298)
        Me.fgNew.Name = "fgNew"
        Me.fgNew.Rows.DefaultSize = 23
        Me.fgNew.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgNew.Size = New System.Drawing.Size(726, 201)
        Me.fgNew.StyleInfo = resources.GetString("fgNew.StyleInfo")
        Me.fgNew.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(455, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "From CCDA:"
        '
        'lblRcopiaProvider
        '
        Me.lblRcopiaProvider.BackColor = System.Drawing.Color.Transparent
        Me.lblRcopiaProvider.Location = New System.Drawing.Point(86, 11)
        Me.lblRcopiaProvider.Name = "lblRcopiaProvider"
        Me.lblRcopiaProvider.Size = New System.Drawing.Size(128, 23)
        Me.lblRcopiaProvider.TabIndex = 24
        Me.lblRcopiaProvider.Text = "Current:"
        '
        'MergeMedicationAllergiesCCDA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 517)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRcopiaProvider)
        Me.Controls.Add(Me.fgNew)
        Me.Controls.Add(Me.fgFile)
        Me.Controls.Add(Me.btnFileDown)
        Me.Controls.Add(Me.btnCurrentDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.fgCurrent)
        Me.Name = "MergeMedicationAllergiesCCDA"
        Me.Text = "Medication Allergies Reconciliation"
        Me.ZScreenId = 222
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgCurrent, 0)
        Me.Controls.SetChildIndex(Me.btnUp, 0)
        Me.Controls.SetChildIndex(Me.btnCurrentDown, 0)
        Me.Controls.SetChildIndex(Me.btnFileDown, 0)
        Me.Controls.SetChildIndex(Me.fgFile, 0)
        Me.Controls.SetChildIndex(Me.fgNew, 0)
        Me.Controls.SetChildIndex(Me.lblRcopiaProvider, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFileDown As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents btnCurrentDown As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents btnUp As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents fgCurrent As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgFile As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgNew As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRcopiaProvider As System.Windows.Forms.Label
End Class
