<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientLabResultsSpecimen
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
        Me.SwLabel15 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtSpecimenType = New Melralin.Solutions.swWindowControls.swTextBox
        Me.txtCollectionStart = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtCollectionEnd = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtRejectReason = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtQuality = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtAppropraiteness = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel5 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtCondition = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel6 = New Melralin.Solutions.swWindowControls.swLabel
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 273)
        '
        'SwLabel15
        '
        Me.SwLabel15.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel15.Location = New System.Drawing.Point(88, 12)
        Me.SwLabel15.Name = "SwLabel15"
        Me.SwLabel15.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel15.TabIndex = 67
        Me.SwLabel15.Text = "Type:"
        Me.SwLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel15.ZControlId = 0
        '
        'txtSpecimenType
        '
        Me.txtSpecimenType.BackColor = System.Drawing.Color.White
        Me.txtSpecimenType.Location = New System.Drawing.Point(214, 12)
        Me.txtSpecimenType.Name = "txtSpecimenType"
        Me.txtSpecimenType.ReadOnly = True
        Me.txtSpecimenType.Size = New System.Drawing.Size(296, 24)
        Me.txtSpecimenType.TabIndex = 68
        Me.txtSpecimenType.Z_Val_FieldReference = Nothing
        Me.txtSpecimenType.Z_Val_MaskEdit = ""
        Me.txtSpecimenType.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtSpecimenType.Z_Val_Required = False
        Me.txtSpecimenType.Z_Val_ShowErrorIcon = False
        Me.txtSpecimenType.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtSpecimenType.Z_Val_ValidText = Nothing
        Me.txtSpecimenType.ZColumnName = "first_name"
        Me.txtSpecimenType.ZControlId = 0
        Me.txtSpecimenType.ZDataType = Nothing
        Me.txtSpecimenType.ZIsKey = False
        Me.txtSpecimenType.ZNotesMiscKey = False
        Me.txtSpecimenType.ZScreenPartId = 0
        Me.txtSpecimenType.ZTableName = Nothing
        '
        'txtCollectionStart
        '
        Me.txtCollectionStart.BackColor = System.Drawing.Color.White
        Me.txtCollectionStart.Location = New System.Drawing.Point(214, 49)
        Me.txtCollectionStart.Name = "txtCollectionStart"
        Me.txtCollectionStart.ReadOnly = True
        Me.txtCollectionStart.Size = New System.Drawing.Size(296, 24)
        Me.txtCollectionStart.TabIndex = 70
        Me.txtCollectionStart.Z_Val_FieldReference = Nothing
        Me.txtCollectionStart.Z_Val_MaskEdit = ""
        Me.txtCollectionStart.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtCollectionStart.Z_Val_Required = False
        Me.txtCollectionStart.Z_Val_ShowErrorIcon = False
        Me.txtCollectionStart.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtCollectionStart.Z_Val_ValidText = Nothing
        Me.txtCollectionStart.ZColumnName = "first_name"
        Me.txtCollectionStart.ZControlId = 0
        Me.txtCollectionStart.ZDataType = Nothing
        Me.txtCollectionStart.ZIsKey = False
        Me.txtCollectionStart.ZNotesMiscKey = False
        Me.txtCollectionStart.ZScreenPartId = 0
        Me.txtCollectionStart.ZTableName = Nothing
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(88, 42)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(120, 38)
        Me.SwLabel1.TabIndex = 69
        Me.SwLabel1.Text = "Collection Date/Time Start:"
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'txtCollectionEnd
        '
        Me.txtCollectionEnd.BackColor = System.Drawing.Color.White
        Me.txtCollectionEnd.Location = New System.Drawing.Point(214, 92)
        Me.txtCollectionEnd.Name = "txtCollectionEnd"
        Me.txtCollectionEnd.ReadOnly = True
        Me.txtCollectionEnd.Size = New System.Drawing.Size(296, 24)
        Me.txtCollectionEnd.TabIndex = 72
        Me.txtCollectionEnd.Z_Val_FieldReference = Nothing
        Me.txtCollectionEnd.Z_Val_MaskEdit = ""
        Me.txtCollectionEnd.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtCollectionEnd.Z_Val_Required = False
        Me.txtCollectionEnd.Z_Val_ShowErrorIcon = False
        Me.txtCollectionEnd.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtCollectionEnd.Z_Val_ValidText = Nothing
        Me.txtCollectionEnd.ZColumnName = "first_name"
        Me.txtCollectionEnd.ZControlId = 0
        Me.txtCollectionEnd.ZDataType = Nothing
        Me.txtCollectionEnd.ZIsKey = False
        Me.txtCollectionEnd.ZNotesMiscKey = False
        Me.txtCollectionEnd.ZScreenPartId = 0
        Me.txtCollectionEnd.ZTableName = Nothing
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(88, 84)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(120, 40)
        Me.SwLabel2.TabIndex = 71
        Me.SwLabel2.Text = "Collection Date/Time End:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'txtRejectReason
        '
        Me.txtRejectReason.BackColor = System.Drawing.Color.White
        Me.txtRejectReason.Location = New System.Drawing.Point(214, 133)
        Me.txtRejectReason.Name = "txtRejectReason"
        Me.txtRejectReason.ReadOnly = True
        Me.txtRejectReason.Size = New System.Drawing.Size(296, 24)
        Me.txtRejectReason.TabIndex = 74
        Me.txtRejectReason.Z_Val_FieldReference = Nothing
        Me.txtRejectReason.Z_Val_MaskEdit = ""
        Me.txtRejectReason.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtRejectReason.Z_Val_Required = False
        Me.txtRejectReason.Z_Val_ShowErrorIcon = False
        Me.txtRejectReason.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtRejectReason.Z_Val_ValidText = Nothing
        Me.txtRejectReason.ZColumnName = "first_name"
        Me.txtRejectReason.ZControlId = 0
        Me.txtRejectReason.ZDataType = Nothing
        Me.txtRejectReason.ZIsKey = False
        Me.txtRejectReason.ZNotesMiscKey = False
        Me.txtRejectReason.ZScreenPartId = 0
        Me.txtRejectReason.ZTableName = Nothing
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(88, 134)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel3.TabIndex = 73
        Me.SwLabel3.Text = "Reject Reason:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'txtQuality
        '
        Me.txtQuality.BackColor = System.Drawing.Color.White
        Me.txtQuality.Location = New System.Drawing.Point(214, 162)
        Me.txtQuality.Name = "txtQuality"
        Me.txtQuality.ReadOnly = True
        Me.txtQuality.Size = New System.Drawing.Size(296, 24)
        Me.txtQuality.TabIndex = 76
        Me.txtQuality.Z_Val_FieldReference = Nothing
        Me.txtQuality.Z_Val_MaskEdit = ""
        Me.txtQuality.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtQuality.Z_Val_Required = False
        Me.txtQuality.Z_Val_ShowErrorIcon = False
        Me.txtQuality.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtQuality.Z_Val_ValidText = Nothing
        Me.txtQuality.ZColumnName = "first_name"
        Me.txtQuality.ZControlId = 0
        Me.txtQuality.ZDataType = Nothing
        Me.txtQuality.ZIsKey = False
        Me.txtQuality.ZNotesMiscKey = False
        Me.txtQuality.ZScreenPartId = 0
        Me.txtQuality.ZTableName = Nothing
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(88, 162)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel4.TabIndex = 75
        Me.SwLabel4.Text = "Quality:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'txtAppropraiteness
        '
        Me.txtAppropraiteness.BackColor = System.Drawing.Color.White
        Me.txtAppropraiteness.Location = New System.Drawing.Point(214, 192)
        Me.txtAppropraiteness.Name = "txtAppropraiteness"
        Me.txtAppropraiteness.ReadOnly = True
        Me.txtAppropraiteness.Size = New System.Drawing.Size(296, 24)
        Me.txtAppropraiteness.TabIndex = 78
        Me.txtAppropraiteness.Z_Val_FieldReference = Nothing
        Me.txtAppropraiteness.Z_Val_MaskEdit = ""
        Me.txtAppropraiteness.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtAppropraiteness.Z_Val_Required = False
        Me.txtAppropraiteness.Z_Val_ShowErrorIcon = False
        Me.txtAppropraiteness.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtAppropraiteness.Z_Val_ValidText = Nothing
        Me.txtAppropraiteness.ZColumnName = "first_name"
        Me.txtAppropraiteness.ZControlId = 0
        Me.txtAppropraiteness.ZDataType = Nothing
        Me.txtAppropraiteness.ZIsKey = False
        Me.txtAppropraiteness.ZNotesMiscKey = False
        Me.txtAppropraiteness.ZScreenPartId = 0
        Me.txtAppropraiteness.ZTableName = Nothing
        '
        'SwLabel5
        '
        Me.SwLabel5.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel5.Location = New System.Drawing.Point(88, 192)
        Me.SwLabel5.Name = "SwLabel5"
        Me.SwLabel5.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel5.TabIndex = 77
        Me.SwLabel5.Text = "Appropriateness:"
        Me.SwLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel5.ZControlId = 0
        '
        'txtCondition
        '
        Me.txtCondition.BackColor = System.Drawing.Color.White
        Me.txtCondition.Location = New System.Drawing.Point(214, 222)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.ReadOnly = True
        Me.txtCondition.Size = New System.Drawing.Size(296, 24)
        Me.txtCondition.TabIndex = 80
        Me.txtCondition.Z_Val_FieldReference = Nothing
        Me.txtCondition.Z_Val_MaskEdit = ""
        Me.txtCondition.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.Standard
        Me.txtCondition.Z_Val_Required = False
        Me.txtCondition.Z_Val_ShowErrorIcon = False
        Me.txtCondition.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtCondition.Z_Val_ValidText = Nothing
        Me.txtCondition.ZColumnName = "first_name"
        Me.txtCondition.ZControlId = 0
        Me.txtCondition.ZDataType = Nothing
        Me.txtCondition.ZIsKey = False
        Me.txtCondition.ZNotesMiscKey = False
        Me.txtCondition.ZScreenPartId = 0
        Me.txtCondition.ZTableName = Nothing
        '
        'SwLabel6
        '
        Me.SwLabel6.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel6.Location = New System.Drawing.Point(88, 222)
        Me.SwLabel6.Name = "SwLabel6"
        Me.SwLabel6.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel6.TabIndex = 79
        Me.SwLabel6.Text = "Condition:"
        Me.SwLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel6.ZControlId = 0
        '
        'PatientLabResultsSpecimen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 273)
        Me.Controls.Add(Me.SwLabel6)
        Me.Controls.Add(Me.txtCondition)
        Me.Controls.Add(Me.SwLabel5)
        Me.Controls.Add(Me.txtAppropraiteness)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.txtQuality)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.txtRejectReason)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.txtCollectionEnd)
        Me.Controls.Add(Me.SwLabel1)
        Me.Controls.Add(Me.txtCollectionStart)
        Me.Controls.Add(Me.SwLabel15)
        Me.Controls.Add(Me.txtSpecimenType)
        Me.Name = "PatientLabResultsSpecimen"
        Me.Text = "Lab Results Specimen"
        Me.Controls.SetChildIndex(Me.txtSpecimenType, 0)
        Me.Controls.SetChildIndex(Me.SwLabel15, 0)
        Me.Controls.SetChildIndex(Me.txtCollectionStart, 0)
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.txtCollectionEnd, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.txtRejectReason, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.txtQuality, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.Controls.SetChildIndex(Me.txtAppropraiteness, 0)
        Me.Controls.SetChildIndex(Me.SwLabel5, 0)
        Me.Controls.SetChildIndex(Me.txtCondition, 0)
        Me.Controls.SetChildIndex(Me.SwLabel6, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SwLabel15 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtSpecimenType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtCollectionStart As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtCollectionEnd As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtRejectReason As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtQuality As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtAppropraiteness As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel5 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtCondition As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel6 As Melralin.Solutions.swWindowControls.swLabel
End Class
