' Shows a growth chart bitmap in two picture boxes, one for viewing and one kept for printing, and
' prints that second one on request. The constructor copies the incoming bitmap and gives the
' original to AutosizeImage for picChart and the copy for picChartPrint. AutosizeImage shrinks
' each image to fit its box and disposes the image it was given. pbPrint_Click attaches
' GraphicPrint to the print page event, so what prints is the fitted copy, not the full-size
' source.
Imports Melralin.Solutions.swWindowControls

Public Class GrowthChartingImage
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard
    Dim OriginalImage As Bitmap

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal img As Bitmap)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        OriginalImage = New Bitmap(img)
        ' Carrying over the source DPI matters because GraphicPrint draws at the image's physical
        ' size, which depends on its resolution.
        OriginalImage.SetResolution(img.HorizontalResolution, img.VerticalResolution)
        Me.AutosizeImage(img, Me.picChart, PictureBoxSizeMode.CenterImage)
        Me.AutosizeImage(OriginalImage, Me.picChartPrint, PictureBoxSizeMode.CenterImage)

    End Sub

#End Region

    Public Sub AutosizeImage(ByVal ImageOrig As System.Drawing.Image, ByVal picBox As PictureBox, Optional ByVal pSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.CenterImage)
        Dim pScaleW, pScaleH, pScale As Double

        Try
            ' Clearing first means the box stays empty if anything below throws.
            picBox.Image = Nothing
            '-- define image sizing behavior
            picBox.SizeMode = pSizeMode

            If Not ImageOrig Is Nothing Then
                Dim bmpCheck As System.Drawing.Bitmap

                '-- compute image scaling
                bmpCheck = ImageOrig
                ' Ratios above 1 mean the image is larger than the box on that side.
                pScaleW = bmpCheck.Width / picBox.Width
                pScaleH = bmpCheck.Height / picBox.Height

                '-- define scale for resizing
                Dim bmpFinal As System.Drawing.Bitmap
                If pScaleW > 1 Or pScaleH > 1 Then '-- if image is bigger, scale it down
                    ' The larger ratio is used for both sides so the aspect ratio is kept. For
                    ' example, an 800x600 image in a 400x400 box gives ratios 2 and 1.5, so pScale
                    ' is 2 and the result is 400x300.
                    If pScaleW > pScaleH Then '-- determine which between Width and Height 
                        pScale = pScaleW 'requires more scaling so it can fit on the control
                    Else
                        pScale = pScaleH
                    End If

                    '-- scale the thumbnail with HQ
                    bmpFinal = New Bitmap(CInt(bmpCheck.Width / pScale), CInt(bmpCheck.Height / pScale))
                    bmpFinal.SetResolution(bmpCheck.HorizontalResolution, bmpCheck.VerticalResolution)
                    Dim grphColor As Graphics = Graphics.FromImage(bmpFinal)
                    grphColor.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grphColor.DrawImage(bmpCheck, New Rectangle(0, 0, CInt(bmpCheck.Width / pScale), CInt(bmpCheck.Height / pScale)), 0, 0, bmpCheck.Width, bmpCheck.Height, GraphicsUnit.Pixel)
                    grphColor.Dispose()
                Else
                    '-- if smaller, then don't  do anything to it
                    bmpFinal = New Bitmap(bmpCheck.Width, bmpCheck.Height)
                    bmpFinal.SetResolution(bmpCheck.HorizontalResolution, bmpCheck.VerticalResolution)
                    Dim grphColor As Graphics = Graphics.FromImage(bmpFinal)
                    grphColor.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grphColor.DrawImage(bmpCheck, New Rectangle(0, 0, bmpCheck.Width, bmpCheck.Height), 0, 0, bmpCheck.Width, bmpCheck.Height, GraphicsUnit.Pixel)
                    grphColor.Dispose()
                End If
                ' ImageOrig is disposed here, so callers must not use the image they passed in
                ' afterwards.
                bmpCheck.Dispose()

                '-- set image to picturebox
                picBox.Image = bmpFinal
            Else
                '-- clear image if necessary
                picBox.Image = Nothing
            End If
        Catch errExp As Exception
            ' Errors are shown to the user rather than rethrown.
            MsgBox(errExp.ToString)
        End Try
    End Sub
    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        ' A fresh PrinterSettings each click makes the dialog open with default settings.
        PrintDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            Try
                ' Removing the handler before adding it keeps GraphicPrint attached only once,
                ' however many times Print is clicked.
                RemoveHandler PrintDocument1.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Me.GraphicPrint)
                AddHandler PrintDocument1.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Me.GraphicPrint)
                PrintDocument1.Print()
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try
        End If
    End Sub

    Private Sub GraphicPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The image is drawn at the page origin with no scaling to the page, so its printed size
        ' follows its pixel size and DPI.
        e.Graphics.DrawImage(Me.picChartPrint.Image, 0, 0)
    End Sub

End Class
