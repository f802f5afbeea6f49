Option Explicit On 
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MedicationsAdministered
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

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
    Friend WithEvents pbEdit As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbNew As Melralin.Solutions.swWindowControls.swButtonGeneric

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fgActiveMedication As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cbIncludeStopped As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents pbManage As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents cmbProvider As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblRcopiaProvider As System.Windows.Forms.Label
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButtonGeneric
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MedicationsAdministered))
        Me.pbEdit = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.pbNew = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.fgActiveMedication = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cbIncludeStopped = New Melralin.Solutions.swWindowControls.swCheckBox()
        Me.pbManage = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.cmbProvider = New Melralin.Solutions.swWindowControls.swComboBox()
        Me.lblRcopiaProvider = New System.Windows.Forms.Label()
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgActiveMedication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbRemove)
        Me.pnlStandard.Controls.Add(Me.pbManage)
        Me.pnlStandard.Controls.Add(Me.pbEdit)
        Me.pnlStandard.Controls.Add(Me.pbNew)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 488)
        '
        'swButtonClose
        '
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbNew, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbEdit, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbManage, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbRemove, 0)
        '
        'pbEdit
        '
        Me.pbEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbEdit.Location = New System.Drawing.Point(8, 175)
        Me.pbEdit.Name = "pbEdit"
        Me.pbEdit.Size = New System.Drawing.Size(64, 64)
        Me.pbEdit.TabIndex = 4
        Me.pbEdit.Text = "Edit"
        Me.pbEdit.ZControlId = 0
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
        Me.cbIncludeStopped.ZCheckedColor = CType(0, Long)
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
        Me.pbManage.Visible = False
        Me.pbManage.ZControlId = 0
        '
        'cmbProvider
        '
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(216, 4)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.Size = New System.Drawing.Size(184, 26)
        Me.cmbProvider.TabIndex = 18
        Me.cmbProvider.Visible = False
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
        Me.lblRcopiaProvider.Visible = False
        '
        'pbRemove
        '
        Me.pbRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbRemove.Location = New System.Drawing.Point(8, 344)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(64, 64)
        Me.pbRemove.TabIndex = 7
        Me.pbRemove.Text = "Remove"
        Me.pbRemove.ZControlId = 0
        '
        'MedicationsAdministered
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(1010, 488)
        Me.Controls.Add(Me.cmbProvider)
        Me.Controls.Add(Me.lblRcopiaProvider)
        Me.Controls.Add(Me.cbIncludeStopped)
        Me.Controls.Add(Me.fgActiveMedication)
        Me.Name = "MedicationsAdministered"
        Me.Text = "Patient Medications Administered"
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

End Class
