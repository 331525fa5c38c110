Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Print the barcodes.

        Dim pd As New System.Drawing.Printing.PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintDocumentOnPrintPage
        pd.DocumentName = "Printing a Barcode"
        pd.Print()

    End Sub

    ''' <summary>
    ''' Draws all three barcodes on one page. HasMorePages is never set, so each print job gets
    ''' exactly one page.
    ''' </summary>
    Private Sub pd_PrintDocumentOnPrintPage(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim gr As Graphics = ppea.Graphics
        Dim x As Single
        Dim y As Single = 0
        x = 0
        Dim i As Integer
        Dim barcodeImage As System.Drawing.Imaging.Metafile
        Dim data As String = "123"

        'Print three barcodes, one below the other.
        For i = 0 To 2
            If i = 0 Then
                data = "12345678"
            ElseIf i = 1 Then
                data = "23456781"
            ElseIf i = 2 Then
                data = "34567812"
            End If

            ' Set the data before taking the metafile, so each pass draws its own value and not
            ' the previous one.
            SmartCodeDeveloperControl1.BarcodeData = data
            SmartCodeDeveloperControl1.Verify()
            barcodeImage = SmartCodeDeveloperControl1.GetMetaFile()
            gr.DrawImage(barcodeImage, x, y)
            ' The next barcode starts below this one's height plus a 30-unit gap.
            y = y + barcodeImage.Height + 30
        Next

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Print Preview.

        Dim pd As New System.Drawing.Printing.PrintDocument()
        ' Uses the same page handler as Button1, so the preview matches the printout.
        AddHandler pd.PrintPage, AddressOf pd_PrintDocumentOnPrintPage
        pd.DocumentName = "Printing a Barcode"

        Dim ppdv As New PrintPreviewDialog()
        ppdv.UseAntiAlias = True
        'Assign the print document as the document to preview.
        ppdv.Document = pd

        'Enlarge the window for a better view.
        ppdv.Width = 800
        ppdv.Height = 600

        'Configure the zoom control on the preview
        ppdv.PrintPreviewControl.AutoZoom = True

        'Set the actual zoom to 1.0.
        ppdv.PrintPreviewControl.Zoom = 1.0

        'Show the dialog.
        ppdv.ShowDialog()
        ppdv.Dispose()
        pd.Dispose()

    End Sub


End Class
