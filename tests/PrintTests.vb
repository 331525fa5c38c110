Imports System.IO
Imports System.Threading

''' <summary>002_vbprint: "Print Barcode" to the PDF printer that run.sh sets up, and "Print Preview".</summary>
Public Class PrintTests

    ''' <summary>
    ''' The three values the printed page must hold, in order from top to bottom, since Decode sorts
    ''' what it finds by height.
    ''' </summary>
    Private Shared ReadOnly Expected As String() = {"12345678", "23456781", "34567812"}

    <Fact>
    Public Sub PrintBarcodePrintsThreeBarcodesOnOnePage()
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(folder)
        ' Files already in the folder are remembered so that only a PDF made by this print counts;
        ' creating the folder first lets GetFiles work on a fresh home.
        Dim before As String() = Directory.GetFiles(folder, "*.pdf")
        Using form As New vbprint.Form1()
            form.Show()
            CType(form.Controls("Button1"), Button).PerformClick()
        End Using
        Dim pdf As String = Nothing
        ' Polls every 200 ms for up to 150 tries, about 30 seconds, for the first new PDF.
        For attempt As Integer = 1 To 150
            Thread.Sleep(200)
            pdf = Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault()
            If pdf IsNot Nothing Then Exit For
        Next
        Assert.NotNull(pdf)
        Thread.Sleep(1000)
        Dim png As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        ' With -singlefile, pdftoppm writes only the first page and names it png plus ".png", with
        ' no page number, so all three barcodes must be on that page.
        Process.Start("pdftoppm", "-r 300 -png -singlefile """ & pdf & """ """ & png & """").WaitForExit()
        Assert.Equal(Expected, Decode(Image.FromFile(png & ".png")))
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheSamePage()
        Dim shown As String() = Nothing
        Using form As New vbprint.Form1()
            form.Show()
            ' The page is captured and decoded inside the callback while the dialog is open;
            ' closing it ends the modal dialog so that the click returns.
            ClickAndAnswer(form.Controls("Button2"), Sub(dialog)
                                                         Dim preview As PrintPreviewControl = CType(dialog, PrintPreviewDialog).PrintPreviewControl
                                                         Using page As New Bitmap(preview.Width, preview.Height)
                                                             preview.DrawToBitmap(page, New Rectangle(Point.Empty, page.Size))
                                                             shown = Decode(page)
                                                         End Using
                                                         dialog.Close()
                                                     End Sub)
        End Using
        Assert.Equal(Expected, shown)
    End Sub

End Class
