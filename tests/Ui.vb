Imports ZXing

''' <summary>Drives the forms as a user would, and reads back the barcodes that they produce.</summary>
Module Ui

    ''' <summary>
    ''' Clicks a button whose click opens a modal dialog, and hands that dialog to answer once it
    ''' is open; answer closes it.
    ''' </summary>
    Sub ClickAndAnswer(button As Button, answer As Action(Of Form))
        Dim timer As New Timer() With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If dialog IsNot Nothing Then
                                       timer.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
    End Sub

    Function Find(Of T As Control)(parent As Control, match As Func(Of T, Boolean)) As T
        Return parent.Controls.OfType(Of T)().First(match)
    End Function

    ''' <summary>The barcodes in an image (a metafile is drawn on white first), from top to bottom.</summary>
    Function Decode(image As Image) As String()
        Using bitmap As New Bitmap(image.Width, image.Height)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.Clear(Color.White)
                g.DrawImage(image, 0, 0, image.Width, image.Height)
            End Using
            Dim reader As New BarcodeReader()
            reader.Options.PossibleFormats = {BarcodeFormat.CODE_128}
            reader.Options.TryHarder = True
            Dim results As Result() = If(reader.DecodeMultiple(bitmap), New Result() {})
            Return results.OrderBy(Function(r) r.ResultPoints(0).Y).Select(Function(r) r.Text).ToArray()
        End Using
    End Function

End Module
