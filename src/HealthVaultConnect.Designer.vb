Partial Class HealthVaultConnect
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents SwLabel4 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents cmbOffice As Melralin.Solutions.swWindowControls.swComboBox
    Friend WithEvents SwLabel14 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel2 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents pbSubmit As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents txtSecretQuestion As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtSecretAnswer As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtEmailAddress As Melralin.Solutions.swWindowControls.swTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtSecretQuestion = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel14 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel1 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel2 = New Melralin.Solutions.swWindowControls.swLabel
        Me.txtSecretAnswer = New Melralin.Solutions.swWindowControls.swTextBox
        Me.pbSubmit = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.txtEmailAddress = New Melralin.Solutions.swWindowControls.swTextBox
        Me.SwLabel3 = New Melralin.Solutions.swWindowControls.swLabel
        Me.SwLabel4 = New Melralin.Solutions.swWindowControls.swLabel
        Me.cmbOffice = New Melralin.Solutions.swWindowControls.swComboBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbSubmit)
        Me.pnlStandard.Size = New System.Drawing.Size(80, 246)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbSubmit, 0)
        '
        'txtSecretQuestion
        '
        Me.txtSecretQuestion.BackColor = System.Drawing.Color.White
        Me.txtSecretQuestion.Location = New System.Drawing.Point(216, 127)
        Me.txtSecretQuestion.MaxLength = 50
        Me.txtSecretQuestion.Name = "txtSecretQuestion"
        Me.txtSecretQuestion.Size = New System.Drawing.Size(368, 24)
        Me.txtSecretQuestion.TabIndex = 4
        Me.txtSecretQuestion.Z_Val_FieldReference = Nothing
        Me.txtSecretQuestion.Z_Val_MaskEdit = ""
        Me.txtSecretQuestion.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtSecretQuestion.Z_Val_Required = False
        Me.txtSecretQuestion.Z_Val_ShowErrorIcon = False
        Me.txtSecretQuestion.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtSecretQuestion.Z_Val_ValidText = Nothing
        Me.txtSecretQuestion.ZColumnName = ""
        Me.txtSecretQuestion.ZControlId = 0
        Me.txtSecretQuestion.ZDataType = Nothing
        Me.txtSecretQuestion.ZIsKey = False
        Me.txtSecretQuestion.ZNotesMiscKey = False
        Me.txtSecretQuestion.ZScreenPartId = 0
        Me.txtSecretQuestion.ZTableName = ""
        '
        'SwLabel14
        '
        Me.SwLabel14.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel14.Location = New System.Drawing.Point(96, 128)
        Me.SwLabel14.Name = "SwLabel14"
        Me.SwLabel14.Size = New System.Drawing.Size(120, 23)
        Me.SwLabel14.TabIndex = 3
        Me.SwLabel14.Text = "Secret Question:"
        Me.SwLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel14.ZControlId = 0
        '
        'SwLabel1
        '
        Me.SwLabel1.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel1.Location = New System.Drawing.Point(96, 16)
        Me.SwLabel1.Name = "SwLabel1"
        Me.SwLabel1.Size = New System.Drawing.Size(544, 56)
        Me.SwLabel1.TabIndex = 0
        Me.SwLabel1.Text = "Please provide a secret question and answer, which will be required for patient l" & _
        "ogin at the Microsoft HealthVault. The answer needs to be at least 6 characters " & _
        "long."
        Me.SwLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel1.ZControlId = 0
        '
        'SwLabel2
        '
        Me.SwLabel2.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel2.Location = New System.Drawing.Point(96, 168)
        Me.SwLabel2.Name = "SwLabel2"
        Me.SwLabel2.Size = New System.Drawing.Size(112, 23)
        Me.SwLabel2.TabIndex = 5
        Me.SwLabel2.Text = "Secret Answer:"
        Me.SwLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel2.ZControlId = 0
        '
        'txtSecretAnswer
        '
        Me.txtSecretAnswer.BackColor = System.Drawing.Color.White
        Me.txtSecretAnswer.Location = New System.Drawing.Point(216, 166)
        Me.txtSecretAnswer.MaxLength = 20
        Me.txtSecretAnswer.Name = "txtSecretAnswer"
        Me.txtSecretAnswer.Size = New System.Drawing.Size(368, 24)
        Me.txtSecretAnswer.TabIndex = 6
        Me.txtSecretAnswer.Z_Val_FieldReference = Nothing
        Me.txtSecretAnswer.Z_Val_MaskEdit = ""
        Me.txtSecretAnswer.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtSecretAnswer.Z_Val_Required = False
        Me.txtSecretAnswer.Z_Val_ShowErrorIcon = False
        Me.txtSecretAnswer.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtSecretAnswer.Z_Val_ValidText = Nothing
        Me.txtSecretAnswer.ZColumnName = "first_name"
        Me.txtSecretAnswer.ZControlId = 0
        Me.txtSecretAnswer.ZDataType = Nothing
        Me.txtSecretAnswer.ZIsKey = False
        Me.txtSecretAnswer.ZNotesMiscKey = False
        Me.txtSecretAnswer.ZScreenPartId = 0
        Me.txtSecretAnswer.ZTableName = Nothing
        '
        'pbSubmit
        '
        Me.pbSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbSubmit.Location = New System.Drawing.Point(8, 112)
        Me.pbSubmit.Name = "pbSubmit"
        Me.pbSubmit.Size = New System.Drawing.Size(64, 64)
        Me.pbSubmit.TabIndex = 10
        Me.pbSubmit.Text = "Submit"
        Me.pbSubmit.ZControlId = 0
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.Color.White
        Me.txtEmailAddress.Location = New System.Drawing.Point(216, 88)
        Me.txtEmailAddress.MaxLength = 50
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(368, 24)
        Me.txtEmailAddress.TabIndex = 2
        Me.txtEmailAddress.Z_Val_FieldReference = Nothing
        Me.txtEmailAddress.Z_Val_MaskEdit = ""
        Me.txtEmailAddress.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtEmailAddress.Z_Val_Required = False
        Me.txtEmailAddress.Z_Val_ShowErrorIcon = False
        Me.txtEmailAddress.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtEmailAddress.Z_Val_ValidText = Nothing
        Me.txtEmailAddress.ZColumnName = ""
        Me.txtEmailAddress.ZControlId = 0
        Me.txtEmailAddress.ZDataType = Nothing
        Me.txtEmailAddress.ZIsKey = False
        Me.txtEmailAddress.ZNotesMiscKey = False
        Me.txtEmailAddress.ZScreenPartId = 0
        Me.txtEmailAddress.ZTableName = ""
        '
        'SwLabel3
        '
        Me.SwLabel3.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel3.Location = New System.Drawing.Point(96, 88)
        Me.SwLabel3.Name = "SwLabel3"
        Me.SwLabel3.Size = New System.Drawing.Size(56, 23)
        Me.SwLabel3.TabIndex = 1
        Me.SwLabel3.Text = "Email:"
        Me.SwLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel3.ZControlId = 0
        '
        'SwLabel4
        '
        Me.SwLabel4.BackColor = System.Drawing.Color.Transparent
        Me.SwLabel4.Location = New System.Drawing.Point(96, 208)
        Me.SwLabel4.Name = "SwLabel4"
        Me.SwLabel4.Size = New System.Drawing.Size(72, 24)
        Me.SwLabel4.TabIndex = 9
        Me.SwLabel4.Text = "Office:"
        Me.SwLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SwLabel4.ZControlId = 0
        '
        'cmbOffice
        '
        Me.cmbOffice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffice.Location = New System.Drawing.Point(216, 205)
        Me.cmbOffice.Name = "cmbOffice"
        Me.cmbOffice.Size = New System.Drawing.Size(368, 26)
        Me.cmbOffice.TabIndex = 10
        Me.cmbOffice.ZColumnName = ""
        Me.cmbOffice.ZComboBoxId = 6
        Me.cmbOffice.ZControlId = 0
        Me.cmbOffice.ZDataType = "Number"
        Me.cmbOffice.ZIsKey = False
        Me.cmbOffice.ZTableName = Nothing
        '
        'HealthVaultConnect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(642, 246)
        Me.Controls.Add(Me.SwLabel4)
        Me.Controls.Add(Me.cmbOffice)
        Me.Controls.Add(Me.SwLabel3)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.txtSecretAnswer)
        Me.Controls.Add(Me.SwLabel2)
        Me.Controls.Add(Me.SwLabel1)
        Me.Controls.Add(Me.SwLabel14)
        Me.Controls.Add(Me.txtSecretQuestion)
        Me.Name = "HealthVaultConnect"
        Me.Text = "Connect Patient To HealthVault"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.txtSecretQuestion, 0)
        Me.Controls.SetChildIndex(Me.SwLabel14, 0)
        Me.Controls.SetChildIndex(Me.SwLabel1, 0)
        Me.Controls.SetChildIndex(Me.SwLabel2, 0)
        Me.Controls.SetChildIndex(Me.txtSecretAnswer, 0)
        Me.Controls.SetChildIndex(Me.txtEmailAddress, 0)
        Me.Controls.SetChildIndex(Me.SwLabel3, 0)
        Me.Controls.SetChildIndex(Me.cmbOffice, 0)
        Me.Controls.SetChildIndex(Me.SwLabel4, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
