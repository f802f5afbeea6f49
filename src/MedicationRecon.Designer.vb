Partial Class MedicationRecon
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fgActiveMedication As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pbImportMedList As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents pbAdd As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents pbRemove As Melralin.Solutions.swWindowControls.swButton
    Friend WithEvents fgExternalMedication As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblActiveMedList As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents lblExtMedList As Melralin.Solutions.swWindowControls.swLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MedicationRecon))
        Me.fgActiveMedication = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pbImportMedList = New Melralin.Solutions.swWindowControls.swButtonGeneric
        Me.pbAdd = New Melralin.Solutions.swWindowControls.swButton
        Me.pbRemove = New Melralin.Solutions.swWindowControls.swButton
        Me.fgExternalMedication = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblActiveMedList = New Melralin.Solutions.swWindowControls.swLabel
        Me.lblExtMedList = New Melralin.Solutions.swWindowControls.swLabel
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgActiveMedication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgExternalMedication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swButtonClose
        '
        Me.swButtonClose.Name = "swButtonClose"
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbImportMedList)
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(80, 484)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbImportMedList, 0)
        '
        'fgActiveMedication
        '
        Me.fgActiveMedication.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgActiveMedication.AllowEditing = False
        Me.fgActiveMedication.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.fgActiveMedication.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgActiveMedication.AutoResize = False
        Me.fgActiveMedication.BackColor = System.Drawing.SystemColors.Window
        Me.fgActiveMedication.ColumnInfo = "11,0,0,0,0,115,Columns:0{Width:10;Name:""external"";Caption:""external?"";Visible:F" & _
            "alse;DataType:System.Boolean;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:0;Name:""external"";Caption:""external"";AllowDragging:F" & _
            "alse;AllowEditing:False;DataType:System.Boolean;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:18;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:116;Name:""rxcui"";Capti" & _
            "on:""RxNorm Code"";Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:222;Name:""medication"";Caption:""Medication"";DataType:System.Str" & _
            "ing;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:75;Name:""dose"";Caption:""Dose"";DataType:System.String;TextAlign:Le" & _
            "ftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:75;Name:""form"";Caption:""Form"";DataType:System.String;TextAlign:LeftCen" & _
            "ter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:75;Name:""route"";Caption:""Route"";DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:9" & _
            "5;Name:""frequency"";Caption:""Frequency"";DataType:System.String;TextAlign:LeftC" & _
            "enter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Name:""effective_dt"";Caption:""Date Started"";DataType:System.String;TextAlign:LeftCen" & _
            "ter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Caption:""Date Stopped"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgActiveMedication.ExtendLastCol = True
        Me.fgActiveMedication.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgActiveMedication.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fgActiveMedication.Location = New System.Drawing.Point(80, 24)
        Me.fgActiveMedication.Name = "fgActiveMedication"
        Me.fgActiveMedication.Rows.Count = 1
        Me.fgActiveMedication.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgActiveMedication.Size = New System.Drawing.Size(922, 200)
        Me.fgActiveMedication.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{Font:Microsoft Sans Serif, 12pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:White;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.fgActiveMedication.TabIndex = 8
        '
        'pbImportMedList
        '
        Me.pbImportMedList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbImportMedList.Location = New System.Drawing.Point(8, 168)
        Me.pbImportMedList.Name = "pbImportMedList"
        Me.pbImportMedList.TabIndex = 5
        Me.pbImportMedList.Text = "Import"
        '
        'pbAdd
        '
        Me.pbAdd.Image = CType(resources.GetObject("pbAdd.Image"), System.Drawing.Image)
        Me.pbAdd.Location = New System.Drawing.Point(392, 240)
        Me.pbAdd.Name = "pbAdd"
        Me.pbAdd.Size = New System.Drawing.Size(64, 32)
        Me.pbAdd.TabIndex = 10
        '
        'pbRemove
        '
        Me.pbRemove.Image = CType(resources.GetObject("pbRemove.Image"), System.Drawing.Image)
        Me.pbRemove.Location = New System.Drawing.Point(488, 240)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(64, 32)
        Me.pbRemove.TabIndex = 11
        '
        'fgExternalMedication
        '
        Me.fgExternalMedication.AllowEditing = False
        Me.fgExternalMedication.BackColor = System.Drawing.SystemColors.Window
        Me.fgExternalMedication.ColumnInfo = "11,0,0,0,0,115,Columns:0{Width:10;Name:""external"";Caption:""external?"";Visible:F" & _
            "alse;DataType:System.Boolean;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:0;Name:""external"";Caption:""external"";AllowDragging:F" & _
            "alse;AllowEditing:False;DataType:System.Boolean;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:18;Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:116;Name:""rxcui"";Capti" & _
            "on:""RxNorm Code"";Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:240;Name:""medication"";Caption:""Medication"";DataType:System.Str" & _
            "ing;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:75;Name:""dose"";Caption:""Dose"";DataType:System.String;TextAlign:Le" & _
            "ftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:75;Name:""form"";Caption:""Form"";DataType:System.String;TextAlign:LeftCen" & _
            "ter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:75;Name:""route"";Caption:""Route"";DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:9" & _
            "5;Name:""frequency"";Caption:""Frequency"";DataType:System.String;TextAlign:LeftC" & _
            "enter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Name:""effective_dt"";Caption:""Date Started"";DataType:System.String;TextAlign:LeftCen" & _
            "ter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Caption:""Date Stopped"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgExternalMedication.ExtendLastCol = True
        Me.fgExternalMedication.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgExternalMedication.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fgExternalMedication.Location = New System.Drawing.Point(80, 288)
        Me.fgExternalMedication.Name = "fgExternalMedication"
        Me.fgExternalMedication.Rows.Count = 1
        Me.fgExternalMedication.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgExternalMedication.Size = New System.Drawing.Size(922, 184)
        Me.fgExternalMedication.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{Font:Microsoft Sans Serif, 12pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:White;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.fgExternalMedication.TabIndex = 14
        '
        'lblActiveMedList
        '
        Me.lblActiveMedList.BackColor = System.Drawing.Color.Transparent
        Me.lblActiveMedList.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveMedList.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblActiveMedList.Location = New System.Drawing.Point(80, 0)
        Me.lblActiveMedList.Name = "lblActiveMedList"
        Me.lblActiveMedList.Size = New System.Drawing.Size(200, 24)
        Me.lblActiveMedList.TabIndex = 15
        Me.lblActiveMedList.Text = "Active Medications"
        Me.lblActiveMedList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExtMedList
        '
        Me.lblExtMedList.BackColor = System.Drawing.Color.Transparent
        Me.lblExtMedList.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtMedList.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblExtMedList.Location = New System.Drawing.Point(80, 264)
        Me.lblExtMedList.Name = "lblExtMedList"
        Me.lblExtMedList.Size = New System.Drawing.Size(200, 24)
        Me.lblExtMedList.TabIndex = 16
        Me.lblExtMedList.Text = "External Medications"
        Me.lblExtMedList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MedicationRecon
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(1002, 484)
        Me.Controls.Add(Me.lblExtMedList)
        Me.Controls.Add(Me.lblActiveMedList)
        Me.Controls.Add(Me.fgExternalMedication)
        Me.Controls.Add(Me.pbRemove)
        Me.Controls.Add(Me.pbAdd)
        Me.Controls.Add(Me.fgActiveMedication)
        Me.Name = "MedicationRecon"
        Me.Text = "Patient Medications"
        Me.ZTableName = ""
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.fgActiveMedication, 0)
        Me.Controls.SetChildIndex(Me.pbAdd, 0)
        Me.Controls.SetChildIndex(Me.pbRemove, 0)
        Me.Controls.SetChildIndex(Me.fgExternalMedication, 0)
        Me.Controls.SetChildIndex(Me.lblActiveMedList, 0)
        Me.Controls.SetChildIndex(Me.lblExtMedList, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgActiveMedication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgExternalMedication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
