' Asks for a file path on a button click, then saves SmartCodeDeveloperControl1's output there as
' a Windows metafile or PNG, chosen by the dialog's filter.
Imports TechnoRiver.SmartCodeDeveloper

Public Class Form1

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim file As New SaveFileDialog()
        file.Filter = "Windows Metafiles (*.wmf)|*.wmf|Portable Network Graphics (*.png)|*.png"
        file.FilterIndex = 1

        If (Windows.Forms.DialogResult.OK = file.ShowDialog()) Then

            ' FilterIndex counts from 1, so 1 is the .wmf entry and any other index saves PNG.
            If (file.FilterIndex = 1) Then

                SmartCodeDeveloperControl1.SaveMetafile(file.FileName)

            Else

                SmartCodeDeveloperControl1.SaveImageAs(file.FileName, Imaging.ImageFormat.Png)

            End If

        End If

    End Sub

End Class
