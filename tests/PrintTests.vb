Imports System.Drawing.Printing

Public Class PrintTests
    Inherits FormTest

    <Fact>
    Public Sub PrintLaysOutEveryRowAcrossPagesWithAHeaderOnEach()
        form.btnCalculate.PerformClick()
        Dim preview As New PreviewPrintController()
        form.PrintDocument1.PrintController = preview

        Using watcher As New DialogWatcher(form, "OK")
            form.PrintDocument1.Print()
            Assert.Empty(watcher.Titles)
        End Using

        Assert.Equal(360, form.iRow)
        Dim pages As PreviewPageInfo() = preview.GetPreviewPageInfo()
        Assert.InRange(pages.Length, 2, 360)
        For Each page As PreviewPageInfo In pages
            Dim image As Bitmap = CType(page.Image, Bitmap)
            ' The header row is filled light gray just inside the top left margin.
            Assert.Equal(Color.LightGray.ToArgb(), image.GetPixel(110, 110).ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub AnEmptyGridHasNothingToPrintOrExport()
        Using watcher As New DialogWatcher(form, "OK")
            form.PrintToolStripMenuItem.PerformClick()
            form.ExportToolStripMenuItem.PerformClick()
            ' Only the two notes open, neither the print dialog nor the save dialog.
            Assert.Equal({"No data", "No data"}, watcher.Titles)
        End Using
    End Sub

End Class
