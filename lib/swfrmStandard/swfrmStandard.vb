Namespace Melralin.Solutions.swfrmStandard

    ''' <summary>
    ''' The standard window: the button strip pnlStandard on the left with swButtonClose, the form's data set
    ''' myDataset, and LoadComplete(bNew) called when the form loads.
    ''' </summary>
    Public Class swfrmStandard
        Inherits Form

        Protected Friend WithEvents pnlStandard As Panel
        Protected Friend WithEvents swButtonClose As swWindowControls.swButtonGeneric
        Protected Friend myDataset As DataSet

        Public Property ZScreenId As Integer
        Public Property ZTableName As String
        ''' <summary>When set, checked sw check boxes and radio buttons without a colour of their own show red.</summary>
        Public Property ColorCheckedControls As Boolean

        Public Sub New()
            pnlStandard = New Panel()
            swButtonClose = New swWindowControls.swButtonGeneric()
            myDataset = New DataSet("myDataset")
            ' The screens' layouts were measured with this font (AutoScaleBaseSize 7 x 17, AutoScaleDimensions 9 x 18).
            Font = New Font("Microsoft Sans Serif", 11.25!)
            pnlStandard.SuspendLayout()
            SuspendLayout()
            swButtonClose.Name = "swButtonClose"
            swButtonClose.Text = "Close"
            swButtonClose.Location = New Point(8, 8)
            swButtonClose.Size = New Size(64, 64)
            pnlStandard.Name = "pnlStandard"
            pnlStandard.Dock = DockStyle.Left
            pnlStandard.Width = 80
            pnlStandard.Controls.Add(swButtonClose)
            Controls.Add(pnlStandard)
            pnlStandard.ResumeLayout(False)
            ResumeLayout(False)
        End Sub

        ''' <summary>Called on Load once the form's record (if any) is in myDataset; bnew tells a new record.</summary>
        Public Overridable Function LoadComplete(ByVal bnew As Boolean) As Boolean
            Return True
        End Function

        ''' <summary>Loads the form's record before LoadComplete; returns whether it is new. The plain form has none.</summary>
        Protected Overridable Function LoadRecord() As Boolean
            Return False
        End Function

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Not DesignMode Then LoadComplete(LoadRecord())
            MyBase.OnLoad(e)
        End Sub

        Private Sub swButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles swButtonClose.Click
            Close()
        End Sub
    End Class

End Namespace
