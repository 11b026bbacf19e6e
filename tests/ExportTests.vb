Imports System.IO

''' <summary>
''' Exports the default schedule to a file in a new temporary folder and checks the header and the
''' first and last rows. The Save dialog is preset to that folder and file name, so a DialogWatcher
''' only has to press Save and then OK on the completion note.
''' </summary>
Public Class ExportTests
    Inherits FormTest

    <Fact>
    Public Sub ExportWritesTheHeaderAndEveryRowWithoutThousandsCommas()
        ' A random folder name keeps runs from reading each other's files.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        form.btnCalculate.PerformClick()
        form.SaveFileDialog1.InitialDirectory = folder
        form.SaveFileDialog1.FileName = "schedule.csv"

        Using watcher As New DialogWatcher(form, "Save", "OK")
            form.ExportToolStripMenuItem.PerformClick()
            Assert.Equal("Export complete", watcher.Titles.Last())
        End Using

        Dim lines As String() = File.ReadAllLines(Path.Combine(folder, "schedule.csv"))
        Directory.Delete(folder, True)
        ' One header line plus one line for each of the 360 payments.
        Assert.Equal(361, lines.Length)
        Assert.Equal("Pmt No.,Beg. Balance,Sched. Payment,Extra Payment,Total Payment,Principal,Interest,Ending Balance", lines(0))
        ' Amounts keep the $ but lose the thousands comma, so no comma inside a value is read as a
        ' field separator.
        Assert.Equal("1,$100000.00,$477.42,$0.00,$477.42,$144.08,$333.33,$99855.92", lines(1))
        Assert.Equal("360,$475.83,$477.42,$0.00,$477.42,$475.83,$1.59,$0.00", lines(360))
    End Sub

End Class
