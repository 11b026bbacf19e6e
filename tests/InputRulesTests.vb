Public Class InputRulesTests
    Inherits FormTest

    <Theory>
    <InlineData("250000.5", "$250,000.50")>
    <InlineData("abc", "abc")>
    Public Sub LeavingTheLoanAmountShowsNumbersAsCurrency(ByVal typed As String, ByVal shown As String)
        form.txtLoanAmount.Text = typed
        Raise(form.txtLoanAmount, "OnLeave", EventArgs.Empty)
        Assert.Equal(shown, form.txtLoanAmount.Text)
    End Sub

    <Theory>
    <InlineData("4.5", "4.5 %")>
    <InlineData("0.045", "4.5 %")>
    <InlineData("", "")>
    Public Sub LeavingTheRateShowsItAsAPercentage(ByVal typed As String, ByVal shown As String)
        form.txtInterest.Text = typed
        Raise(form.txtInterest, "OnLeave", EventArgs.Empty)
        Assert.Equal(shown, form.txtInterest.Text)
    End Sub

    <Theory>
    <InlineData("25", "$25.00")>
    <InlineData("", "$0.00")>
    Public Sub LeavingExtraPaymentsShowsCurrencyAndZeroForNoNumber(ByVal typed As String, ByVal shown As String)
        form.txtExtraPayments.Text = typed
        Raise(form.txtExtraPayments, "OnLeave", EventArgs.Empty)
        Assert.Equal(shown, form.txtExtraPayments.Text)
    End Sub

    <Fact>
    Public Sub EnterAnywhereOnTheFormCalculates()
        Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("$477.42", form.txtPayment.Text)
    End Sub

    <Fact>
    Public Sub OnlyDigitsThePointAndBackspaceCanBeTyped()
        For Each key As Char In "0123456789." & vbBack
            Dim e As New KeyPressEventArgs(key)
            Raise(form.txtLoanAmount, "OnKeyPress", e)
            Assert.False(e.Handled, "rejected " & AscW(key))
        Next
        For Each key As Char In "a$,% -"
            Dim e As New KeyPressEventArgs(key)
            Raise(form.txtInterest, "OnKeyPress", e)
            Assert.True(e.Handled, "accepted " & key)
        Next
    End Sub

End Class
