Imports System.IO

''' <summary>001_vbimage: "Save Image" through its Save dialog.</summary>
Public Class SaveImageTests

    ''' <summary>Clicks Save Image and answers the dialog with a file type and a button.</summary>
    Private Shared Sub SaveAs(form As vbimage.Form1, fileName As String, typeIndex As Integer, buttonText As String)
        ClickAndAnswer(form.Controls("Button1"), Sub(dialog)
                                         ' The file-type list is found as the ComboBox with
                                         ' exactly two items; index 0 saves WMF and 1 saves PNG,
                                         ' as the Theory's cases and the format check expect.
                                         Find(Of ComboBox)(dialog, Function(c) c.Items.Count = 2).SelectedIndex = typeIndex
                                         ' The file name goes into a ComboBox of exactly that
                                         ' type, not a subclass, whose item count differs from the
                                         ' type list's.
                                         Find(Of ComboBox)(dialog, Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Items.Count <> 2).Text = fileName
                                         Find(Of Button)(dialog, Function(b) b.Text = buttonText).PerformClick()
                                     End Sub)
    End Sub

    <Theory>
    <InlineData(0, ".wmf")>
    <InlineData(1, ".png")>
    Public Sub SavedFileHoldsTheBarcode(typeIndex As Integer, extension As String)
        Using form As New vbimage.Form1()
            form.Show()
            Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
            SaveAs(form, fileName, typeIndex, "Save")
            ' Loading from bytes read into memory leaves the file itself unlocked.
            Dim saved As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(fileName)))
            Assert.Equal(If(typeIndex = 0, Imaging.ImageFormat.Wmf, Imaging.ImageFormat.Png), saved.RawFormat)
            ' The cast to Object makes BarcodeData late bound; the file must decode to just that
            ' one value.
            Assert.Equal({CType(form.Controls("SmartCodeDeveloperControl1"), Object).BarcodeData}, Decode(saved))
        End Using
    End Sub

    <Fact>
    Public Sub CancelWritesNothing()
        Using form As New vbimage.Form1()
            form.Show()
            ' A fresh name means no earlier file is there, so any file found afterwards was
            ' written despite Cancel.
            Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".wmf")
            SaveAs(form, fileName, 0, "Cancel")
            Assert.False(File.Exists(fileName))
        End Using
    End Sub

End Class
