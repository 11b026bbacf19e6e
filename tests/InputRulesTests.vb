''' <summary>
''' Checks how the input boxes reformat their text when left, that Enter anywhere on the form runs
''' the calculation, and which keys the boxes accept. Events are raised through FormTest.Raise,
''' which calls the protected On methods directly, so no real focus change or keystroke is needed.
''' </summary>
Public Class InputRulesTests
    Inherits FormTest

    <Theory>
    <InlineData("txtLoanAmount", "250000.5", "$250,000.50")>
    <InlineData("txtLoanAmount", "abc", "abc")>
    <InlineData("txtInterest", "4.5", "4.5 %")>
    <InlineData("txtInterest", "0.045", "4.5 %")>
    <InlineData("txtInterest", "", "")>
    <InlineData("txtExtraPayments", "25", "$25.00")>
    <InlineData("txtExtraPayments", "", "$0.00")>
    Public Sub LeavingAFieldFormatsANumberAndLeavesOtherText(ByVal field As String, ByVal typed As String, ByVal shown As String)
        Dim box As Control = form.Controls.Find(field, True).Single()
        box.Text = typed
        ' Leave normally fires only on a real focus change, so it is raised here by hand.
        Raise(box, "OnLeave", EventArgs.Empty)
        Assert.Equal(shown, box.Text)
    End Sub

    <Fact>
    Public Sub EnterAnywhereOnTheFormCalculates()
        ' The key goes to the form itself, not to a text box, so the form must handle Enter on its
        ' own.
        Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("$477.42", form.txtPayment.Text)
    End Sub

    <Fact>
    Public Sub OnlyDigitsThePointAndBackspaceCanBeTyped()
        For Each key As Char In "0123456789." & vbBack
            Dim e As New KeyPressEventArgs(key)
            Raise(form.txtLoanAmount, "OnKeyPress", e)
            ' AscW names the key by its code, because backspace has no printable form.
            Assert.False(e.Handled, "rejected " & AscW(key))
        Next
        For Each key As Char In "a$,% -"
            Dim e As New KeyPressEventArgs(key)
            Raise(form.txtInterest, "OnKeyPress", e)
            ' Handled set to True means the box rejected the character.
            Assert.True(e.Handled, "accepted " & key)
        Next
    End Sub

End Class
