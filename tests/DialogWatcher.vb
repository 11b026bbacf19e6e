''' <summary>
''' Answers the modal dialogs that the program opens while a test drives it. Every tick it notes the
''' title of the first open form other than the main one and clicks the first of the given buttons
''' that the dialog has, or closes it.
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Public ReadOnly Titles As New List(Of String)
    Private ReadOnly mainForm As Form
    Private ReadOnly answers As String()
    Private WithEvents ticker As New Timer With {.Interval = 100}

    Public Sub New(ByVal mainForm As Form, ByVal ParamArray answers As String())
        Me.mainForm = mainForm
        Me.answers = answers
        ticker.Start()
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each dialog As Form In Application.OpenForms
            If dialog IsNot mainForm AndAlso dialog.Visible Then
                Titles.Add(dialog.Text)
                For Each answer As String In answers
                    Dim button As Button = FindButton(dialog, answer)
                    If button IsNot Nothing Then
                        button.PerformClick()
                        Exit Sub
                    End If
                Next
                dialog.Close()
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return CType(child, Button)
            Dim found As Button = FindButton(child, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub

End Class
