Imports System.Reflection

''' <summary>
''' Opens the About box from the main form's menu twice. Each time it checks that the main form owns
''' the box, that the labels match the attributes of frmMain's assembly, and that OK disposes the
''' box.
''' </summary>
Public Class AboutTests
    Inherits FormTest

    <Fact>
    Public Sub AboutShowsTheAssemblysAttributesAndOpensAgainAfterOK()
        ' frmMain's assembly is the program's, so its attributes are what the box should show.
        Dim program As Assembly = GetType(frmMain).Assembly

        For round As Integer = 1 To 2
            form.AboutToolStripMenuItem.PerformClick()
            ' Single fails on zero or on two open boxes, so the second round proves the box from
            ' the first round is gone and a new one opened.
            Dim box As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
            Assert.Same(form, box.Owner)
            Assert.Equal(program.GetCustomAttribute(Of AssemblyProductAttribute)().Product, box.LabelProductName.Text)
            Assert.Equal("Version " & program.GetName().Version.ToString(), box.LabelVersion.Text)
            Assert.Equal(program.GetCustomAttribute(Of AssemblyDescriptionAttribute)().Description, box.TextBoxDescription.Text)
            Assert.Equal(program.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company, box.LabelCompanyName.Text)
            box.OKButton.PerformClick()
            Assert.True(box.IsDisposed)
        Next
    End Sub

End Class
