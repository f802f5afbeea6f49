<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectProvider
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
        Me.cmbProviders = New Melralin.Solutions.swWindowControls.swComboBox
        Me.lblElectronicCopy = New Melralin.Solutions.swWindowControls.swLabel
        Me.btnSelect = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.btnSelect)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 167)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.btnSelect, 0)
        '
        'cmbProviders
        '
        Me.cmbProviders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProviders.Location = New System.Drawing.Point(86, 58)
        Me.cmbProviders.Name = "cmbProviders"
        Me.cmbProviders.Size = New System.Drawing.Size(410, 26)
        Me.cmbProviders.TabIndex = 6
        Me.cmbProviders.ZColumnName = ""
        Me.cmbProviders.ZComboBoxId = 0
        Me.cmbProviders.ZControlId = 0
        Me.cmbProviders.ZDataType = "Number"
        Me.cmbProviders.ZIsKey = False
        Me.cmbProviders.ZTableName = ""
        '
        'lblElectronicCopy
        '
        Me.lblElectronicCopy.BackColor = System.Drawing.Color.Transparent
        Me.lblElectronicCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElectronicCopy.Location = New System.Drawing.Point(86, 19)
        Me.lblElectronicCopy.Name = "lblElectronicCopy"
        Me.lblElectronicCopy.Size = New System.Drawing.Size(403, 24)
        Me.lblElectronicCopy.TabIndex = 91
        Me.lblElectronicCopy.Text = "Select case provider for Physiotec account:"
        Me.lblElectronicCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblElectronicCopy.ZControlId = 0
        '
        'btnSelect
        '
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(3, 86)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(72, 72)
        Me.btnSelect.TabIndex = 29
        Me.btnSelect.Text = "Select"
        Me.btnSelect.ZControlId = 0
        '
        'SelectProvider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 167)
        Me.Controls.Add(Me.lblElectronicCopy)
        Me.Controls.Add(Me.cmbProviders)
        Me.Name = "SelectProvider"
        Me.Text = "Select Provider"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.cmbProviders, 0)
        Me.Controls.SetChildIndex(Me.lblElectronicCopy, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbProviders As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents lblElectronicCopy As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents btnSelect As Melralin.Solutions.swWindowControls.swButtonGeneric
End Class
