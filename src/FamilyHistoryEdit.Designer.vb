<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FamilyHistoryEdit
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FamilyHistoryEdit))
        Me.txtSnomed = New Melralin.Solutions.swWindowControls.swTextBox
        Me.cbIdentTwinSis = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbFratTwinSis = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbSister = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbNatSister = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbIdentTwinBro = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbFratTwinBro = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbBrother = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbNatBrother = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbSon = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbDaugher = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbFather = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.cbMother = New Melralin.Solutions.swWindowControls.swCheckBox
        Me.GetSnomed = New Melralin.Solutions.swWindowControls.swButton
        Me.txtDescription = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel16 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButton
        Me.pbAdd = New Melralin.Solutions.swWindowControls.swButton
        Me.fgFamilyHistory = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgFamilyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 527)
        '
        'txtSnomed
        '
        Me.txtSnomed.Enabled = False
        Me.txtSnomed.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSnomed.Location = New System.Drawing.Point(709, 37)
        Me.txtSnomed.MaxLength = 50
        Me.txtSnomed.Name = "txtSnomed"
        Me.txtSnomed.Size = New System.Drawing.Size(193, 24)
        Me.txtSnomed.TabIndex = 216
        Me.txtSnomed.Visible = False
        Me.txtSnomed.Z_Val_FieldReference = Nothing
        Me.txtSnomed.Z_Val_MaskEdit = ""
        Me.txtSnomed.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoExpression
        Me.txtSnomed.Z_Val_Required = False
        Me.txtSnomed.Z_Val_ShowErrorIcon = False
        Me.txtSnomed.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.NameValue
        Me.txtSnomed.Z_Val_ValidText = Nothing
        Me.txtSnomed.ZColumnName = ""
        Me.txtSnomed.ZControlId = 0
        Me.txtSnomed.ZDataType = Nothing
        Me.txtSnomed.ZIsKey = False
        Me.txtSnomed.ZNotesMiscKey = False
        Me.txtSnomed.ZScreenPartId = 0
        Me.txtSnomed.ZTableName = Nothing
        '
        'cbIdentTwinSis
        '
        Me.cbIdentTwinSis.BackColor = System.Drawing.Color.Transparent
        Me.cbIdentTwinSis.Location = New System.Drawing.Point(474, 124)
        Me.cbIdentTwinSis.Name = "cbIdentTwinSis"
        Me.cbIdentTwinSis.Size = New System.Drawing.Size(193, 24)
        Me.cbIdentTwinSis.TabIndex = 215
        Me.cbIdentTwinSis.Text = "Identical Twin Sister"
        Me.cbIdentTwinSis.UseVisualStyleBackColor = False
        Me.cbIdentTwinSis.ZCheckedColor = 0
        Me.cbIdentTwinSis.ZColumnName = ""
        Me.cbIdentTwinSis.ZControlId = 190
        Me.cbIdentTwinSis.ZDatabaseValue = Nothing
        Me.cbIdentTwinSis.ZIsKey = False
        Me.cbIdentTwinSis.ZSaveValue = "50058005"
        Me.cbIdentTwinSis.ZTableName = Nothing
        '
        'cbFratTwinSis
        '
        Me.cbFratTwinSis.BackColor = System.Drawing.Color.Transparent
        Me.cbFratTwinSis.Location = New System.Drawing.Point(474, 98)
        Me.cbFratTwinSis.Name = "cbFratTwinSis"
        Me.cbFratTwinSis.Size = New System.Drawing.Size(193, 24)
        Me.cbFratTwinSis.TabIndex = 214
        Me.cbFratTwinSis.Text = "Fraternal Twin Sister"
        Me.cbFratTwinSis.UseVisualStyleBackColor = False
        Me.cbFratTwinSis.ZCheckedColor = 0
        Me.cbFratTwinSis.ZColumnName = ""
        Me.cbFratTwinSis.ZControlId = 190
        Me.cbFratTwinSis.ZDatabaseValue = Nothing
        Me.cbFratTwinSis.ZIsKey = False
        Me.cbFratTwinSis.ZSaveValue = "29644004"
        Me.cbFratTwinSis.ZTableName = Nothing
        '
        'cbSister
        '
        Me.cbSister.BackColor = System.Drawing.Color.Transparent
        Me.cbSister.Location = New System.Drawing.Point(474, 68)
        Me.cbSister.Name = "cbSister"
        Me.cbSister.Size = New System.Drawing.Size(193, 24)
        Me.cbSister.TabIndex = 213
        Me.cbSister.Text = "Sister"
        Me.cbSister.UseVisualStyleBackColor = False
        Me.cbSister.ZCheckedColor = 0
        Me.cbSister.ZColumnName = ""
        Me.cbSister.ZControlId = 190
        Me.cbSister.ZDatabaseValue = Nothing
        Me.cbSister.ZIsKey = False
        Me.cbSister.ZSaveValue = "27733009"
        Me.cbSister.ZTableName = Nothing
        '
        'cbNatSister
        '
        Me.cbNatSister.BackColor = System.Drawing.Color.Transparent
        Me.cbNatSister.Location = New System.Drawing.Point(474, 38)
        Me.cbNatSister.Name = "cbNatSister"
        Me.cbNatSister.Size = New System.Drawing.Size(193, 24)
        Me.cbNatSister.TabIndex = 212
        Me.cbNatSister.Text = "Natural Sister"
        Me.cbNatSister.UseVisualStyleBackColor = False
        Me.cbNatSister.ZCheckedColor = 0
        Me.cbNatSister.ZColumnName = ""
        Me.cbNatSister.ZControlId = 190
        Me.cbNatSister.ZDatabaseValue = Nothing
        Me.cbNatSister.ZIsKey = False
        Me.cbNatSister.ZSaveValue = "73678001"
        Me.cbNatSister.ZTableName = Nothing
        '
        'cbIdentTwinBro
        '
        Me.cbIdentTwinBro.BackColor = System.Drawing.Color.Transparent
        Me.cbIdentTwinBro.Location = New System.Drawing.Point(237, 124)
        Me.cbIdentTwinBro.Name = "cbIdentTwinBro"
        Me.cbIdentTwinBro.Size = New System.Drawing.Size(193, 24)
        Me.cbIdentTwinBro.TabIndex = 211
        Me.cbIdentTwinBro.Text = "Identical Twin Brother"
        Me.cbIdentTwinBro.UseVisualStyleBackColor = False
        Me.cbIdentTwinBro.ZCheckedColor = 0
        Me.cbIdentTwinBro.ZColumnName = ""
        Me.cbIdentTwinBro.ZControlId = 190
        Me.cbIdentTwinBro.ZDatabaseValue = Nothing
        Me.cbIdentTwinBro.ZIsKey = False
        Me.cbIdentTwinBro.ZSaveValue = "78194006"
        Me.cbIdentTwinBro.ZTableName = Nothing
        '
        'cbFratTwinBro
        '
        Me.cbFratTwinBro.BackColor = System.Drawing.Color.Transparent
        Me.cbFratTwinBro.Location = New System.Drawing.Point(237, 98)
        Me.cbFratTwinBro.Name = "cbFratTwinBro"
        Me.cbFratTwinBro.Size = New System.Drawing.Size(193, 24)
        Me.cbFratTwinBro.TabIndex = 210
        Me.cbFratTwinBro.Text = "Fraternal Twin Brother"
        Me.cbFratTwinBro.UseVisualStyleBackColor = False
        Me.cbFratTwinBro.ZCheckedColor = 0
        Me.cbFratTwinBro.ZColumnName = ""
        Me.cbFratTwinBro.ZControlId = 190
        Me.cbFratTwinBro.ZDatabaseValue = Nothing
        Me.cbFratTwinBro.ZIsKey = False
        Me.cbFratTwinBro.ZSaveValue = "81467001"
        Me.cbFratTwinBro.ZTableName = Nothing
        '
        'cbBrother
        '
        Me.cbBrother.BackColor = System.Drawing.Color.Transparent
        Me.cbBrother.Location = New System.Drawing.Point(237, 68)
        Me.cbBrother.Name = "cbBrother"
        Me.cbBrother.Size = New System.Drawing.Size(193, 24)
        Me.cbBrother.TabIndex = 209
        Me.cbBrother.Text = "Brother"
        Me.cbBrother.UseVisualStyleBackColor = False
        Me.cbBrother.ZCheckedColor = 0
        Me.cbBrother.ZColumnName = ""
        Me.cbBrother.ZControlId = 190
        Me.cbBrother.ZDatabaseValue = Nothing
        Me.cbBrother.ZIsKey = False
        Me.cbBrother.ZSaveValue = "70924004"
        Me.cbBrother.ZTableName = Nothing
        '
        'cbNatBrother
        '
        Me.cbNatBrother.BackColor = System.Drawing.Color.Transparent
        Me.cbNatBrother.Location = New System.Drawing.Point(237, 38)
        Me.cbNatBrother.Name = "cbNatBrother"
        Me.cbNatBrother.Size = New System.Drawing.Size(193, 24)
        Me.cbNatBrother.TabIndex = 208
        Me.cbNatBrother.Text = "Natural Brother"
        Me.cbNatBrother.UseVisualStyleBackColor = False
        Me.cbNatBrother.ZCheckedColor = 0
        Me.cbNatBrother.ZColumnName = ""
        Me.cbNatBrother.ZControlId = 190
        Me.cbNatBrother.ZDatabaseValue = Nothing
        Me.cbNatBrother.ZIsKey = False
        Me.cbNatBrother.ZSaveValue = "60614009"
        Me.cbNatBrother.ZTableName = Nothing
        '
        'cbSon
        '
        Me.cbSon.BackColor = System.Drawing.Color.Transparent
        Me.cbSon.Location = New System.Drawing.Point(91, 124)
        Me.cbSon.Name = "cbSon"
        Me.cbSon.Size = New System.Drawing.Size(126, 24)
        Me.cbSon.TabIndex = 207
        Me.cbSon.Text = "Son"
        Me.cbSon.UseVisualStyleBackColor = False
        Me.cbSon.ZCheckedColor = 0
        Me.cbSon.ZColumnName = ""
        Me.cbSon.ZControlId = 190
        Me.cbSon.ZDatabaseValue = Nothing
        Me.cbSon.ZIsKey = False
        Me.cbSon.ZSaveValue = "65616008"
        Me.cbSon.ZTableName = Nothing
        '
        'cbDaugher
        '
        Me.cbDaugher.BackColor = System.Drawing.Color.Transparent
        Me.cbDaugher.Location = New System.Drawing.Point(91, 98)
        Me.cbDaugher.Name = "cbDaugher"
        Me.cbDaugher.Size = New System.Drawing.Size(126, 24)
        Me.cbDaugher.TabIndex = 206
        Me.cbDaugher.Text = "Daugher"
        Me.cbDaugher.UseVisualStyleBackColor = False
        Me.cbDaugher.ZCheckedColor = 0
        Me.cbDaugher.ZColumnName = ""
        Me.cbDaugher.ZControlId = 190
        Me.cbDaugher.ZDatabaseValue = Nothing
        Me.cbDaugher.ZIsKey = False
        Me.cbDaugher.ZSaveValue = "66089001"
        Me.cbDaugher.ZTableName = Nothing
        '
        'cbFather
        '
        Me.cbFather.BackColor = System.Drawing.Color.Transparent
        Me.cbFather.Location = New System.Drawing.Point(91, 68)
        Me.cbFather.Name = "cbFather"
        Me.cbFather.Size = New System.Drawing.Size(126, 24)
        Me.cbFather.TabIndex = 205
        Me.cbFather.Text = "Father"
        Me.cbFather.UseVisualStyleBackColor = False
        Me.cbFather.ZCheckedColor = 0
        Me.cbFather.ZColumnName = ""
        Me.cbFather.ZControlId = 190
        Me.cbFather.ZDatabaseValue = Nothing
        Me.cbFather.ZIsKey = False
        Me.cbFather.ZSaveValue = "66839005"
        Me.cbFather.ZTableName = Nothing
        '
        'cbMother
        '
        Me.cbMother.BackColor = System.Drawing.Color.Transparent
        Me.cbMother.Location = New System.Drawing.Point(91, 38)
        Me.cbMother.Name = "cbMother"
        Me.cbMother.Size = New System.Drawing.Size(126, 24)
        Me.cbMother.TabIndex = 204
        Me.cbMother.Text = "Mother"
        Me.cbMother.UseVisualStyleBackColor = False
        Me.cbMother.ZCheckedColor = 0
        Me.cbMother.ZColumnName = ""
        Me.cbMother.ZControlId = 190
        Me.cbMother.ZDatabaseValue = Nothing
        Me.cbMother.ZIsKey = False
        Me.cbMother.ZSaveValue = "72705000"
        Me.cbMother.ZTableName = Nothing
        '
        'GetSnomed
        '
        Me.GetSnomed.Location = New System.Drawing.Point(711, 8)
        Me.GetSnomed.Name = "GetSnomed"
        Me.GetSnomed.Size = New System.Drawing.Size(134, 27)
        Me.GetSnomed.TabIndex = 203
        Me.GetSnomed.Text = "Get SNOMED"
        Me.GetSnomed.ZControlId = 0
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(199, 8)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(515, 24)
        Me.txtDescription.TabIndex = 202
        Me.txtDescription.Z_Val_FieldReference = Nothing
        Me.txtDescription.Z_Val_MaskEdit = ""
        Me.txtDescription.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.NoExpression
        Me.txtDescription.Z_Val_Required = False
        Me.txtDescription.Z_Val_ShowErrorIcon = False
        Me.txtDescription.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.NameValue
        Me.txtDescription.Z_Val_ValidText = Nothing
        Me.txtDescription.ZColumnName = ""
        Me.txtDescription.ZControlId = 0
        Me.txtDescription.ZDataType = Nothing
        Me.txtDescription.ZIsKey = False
        Me.txtDescription.ZNotesMiscKey = False
        Me.txtDescription.ZScreenPartId = 0
        Me.txtDescription.ZTableName = Nothing
        '
        'SwLabel16
        '
        Me.SwLabel16.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwLabel16.Location = New System.Drawing.Point(88, 5)
        Me.SwLabel16.Name = "SwLabel16"
        Me.SwLabel16.Size = New System.Drawing.Size(82, 30)
        Me.SwLabel16.TabIndex = 201
        Me.SwLabel16.Text = "SNOMED:"
        Me.SwLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel16.ZControlId = 0
        '
        'pbRemove
        '
        Me.pbRemove.Location = New System.Drawing.Point(433, 154)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(240, 33)
        Me.pbRemove.TabIndex = 200
        Me.pbRemove.Text = "Remove History"
        Me.pbRemove.ZControlId = 0
        '
        'pbAdd
        '
        Me.pbAdd.Location = New System.Drawing.Point(86, 154)
        Me.pbAdd.Name = "pbAdd"
        Me.pbAdd.Size = New System.Drawing.Size(240, 33)
        Me.pbAdd.TabIndex = 199
        Me.pbAdd.Text = "Add History"
        Me.pbAdd.ZControlId = 0
        '
        'fgFamilyHistory
        '
        Me.fgFamilyHistory.AllowEditing = False
        Me.fgFamilyHistory.ColumnInfo = resources.GetString("fgFamilyHistory.ColumnInfo")
        Me.fgFamilyHistory.ExtendLastCol = True
        Me.fgFamilyHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgFamilyHistory.Location = New System.Drawing.Point(86, 193)
        Me.fgFamilyHistory.Name = "fgFamilyHistory"
        Me.fgFamilyHistory.Rows.Count = 1
        Me.fgFamilyHistory.Rows.DefaultSize = 25
        Me.fgFamilyHistory.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgFamilyHistory.Size = New System.Drawing.Size(816, 331)
        Me.fgFamilyHistory.StyleInfo = resources.GetString("fgFamilyHistory.StyleInfo")
        Me.fgFamilyHistory.TabIndex = 198
        '
        'FamilyHistoryEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 527)
        Me.Controls.Add(Me.txtSnomed)
        Me.Controls.Add(Me.cbIdentTwinSis)
        Me.Controls.Add(Me.cbFratTwinSis)
        Me.Controls.Add(Me.cbSister)
        Me.Controls.Add(Me.cbNatSister)
        Me.Controls.Add(Me.cbIdentTwinBro)
        Me.Controls.Add(Me.cbFratTwinBro)
        Me.Controls.Add(Me.cbBrother)
        Me.Controls.Add(Me.cbNatBrother)
        Me.Controls.Add(Me.cbSon)
        Me.Controls.Add(Me.cbDaugher)
        Me.Controls.Add(Me.cbFather)
        Me.Controls.Add(Me.cbMother)
        Me.Controls.Add(Me.GetSnomed)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.SwLabel16)
        Me.Controls.Add(Me.pbRemove)
        Me.Controls.Add(Me.pbAdd)
        Me.Controls.Add(Me.fgFamilyHistory)
        Me.Name = "FamilyHistoryEdit"
        Me.Text = "FamilyHistoryEdit"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgFamilyHistory, 0)
        Me.Controls.SetChildIndex(Me.pbAdd, 0)
        Me.Controls.SetChildIndex(Me.pbRemove, 0)
        Me.Controls.SetChildIndex(Me.SwLabel16, 0)
        Me.Controls.SetChildIndex(Me.txtDescription, 0)
        Me.Controls.SetChildIndex(Me.GetSnomed, 0)
        Me.Controls.SetChildIndex(Me.cbMother, 0)
        Me.Controls.SetChildIndex(Me.cbFather, 0)
        Me.Controls.SetChildIndex(Me.cbDaugher, 0)
        Me.Controls.SetChildIndex(Me.cbSon, 0)
        Me.Controls.SetChildIndex(Me.cbNatBrother, 0)
        Me.Controls.SetChildIndex(Me.cbBrother, 0)
        Me.Controls.SetChildIndex(Me.cbFratTwinBro, 0)
        Me.Controls.SetChildIndex(Me.cbIdentTwinBro, 0)
        Me.Controls.SetChildIndex(Me.cbNatSister, 0)
        Me.Controls.SetChildIndex(Me.cbSister, 0)
        Me.Controls.SetChildIndex(Me.cbFratTwinSis, 0)
        Me.Controls.SetChildIndex(Me.cbIdentTwinSis, 0)
        Me.Controls.SetChildIndex(Me.txtSnomed, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgFamilyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSnomed As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cbIdentTwinSis As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbFratTwinSis As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbSister As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbNatSister As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbIdentTwinBro As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbFratTwinBro As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbBrother As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbNatBrother As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbSon As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbDaugher As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbFather As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents cbMother As Melralin.Solutions.swWindowControls.swCheckBox
    Friend WithEvents GetSnomed As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents txtDescription As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel16 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents pbAdd As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents fgFamilyHistory As C1.Win.C1FlexGrid.C1FlexGrid
End Class
