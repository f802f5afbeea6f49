<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GrowthChartingImage
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents picChart As System.Windows.Forms.PictureBox

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents pbPrint As Melralin.Solutions.swWindowControls.swButtonGeneric
    Friend WithEvents picChartPrint As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.pbPrint = New Melralin.Solutions.swWindowControls.swButtonGeneric()
        Me.picChartPrint = New System.Windows.Forms.PictureBox()
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swButtonClose
        '
        Me.swButtonClose.Name = "swButtonClose"
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.pbPrint)
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(80, 576)
        Me.pnlStandard.Controls.SetChildIndex(Me.swButtonClose, 0)
        Me.pnlStandard.Controls.SetChildIndex(Me.pbPrint, 0)
        '
        'picChart
        '
        Me.picChart.Location = New System.Drawing.Point(88, 8)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(600, 560)
        Me.picChart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChart.TabIndex = 6
        Me.picChart.TabStop = False
        '
        'pbPrint
        '
        Me.pbPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pbPrint.Location = New System.Drawing.Point(8, 112)
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.TabIndex = 6
        Me.pbPrint.Text = "Print"
        '
        'picChartPrint
        '
        Me.picChartPrint.Location = New System.Drawing.Point(88, 8)
        Me.picChartPrint.Name = "picChartPrint"
        Me.picChartPrint.Size = New System.Drawing.Size(800, 1050)
        Me.picChartPrint.TabIndex = 7
        Me.picChartPrint.TabStop = False
        Me.picChartPrint.Visible = False
        '
        'GrowthChartingImage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(698, 576)
        Me.Controls.Add(Me.picChartPrint)
        Me.Controls.Add(Me.picChart)
        Me.Name = "GrowthChartingImage"
        Me.Text = "GrowthChartingImage"
        Me.Controls.SetChildIndex(Me.picChart, 0)
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.picChartPrint, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
