''' <summary>
''' Checks the loan calculation on the default inputs and with extra payments, the prompts for empty
''' fields, and the Clear and Exit commands, reading the results from the form's text boxes and
''' payment grid. Each test gets a freshly shown frmMain from FormTest in the en-US culture, so
''' currency texts use $ and commas. A DialogWatcher answers the dialogs, and its list of titles
''' shows which prompts appeared.
''' </summary>
Public Class CalculateTests
    Inherits FormTest

    <Fact>
    Public Sub LoadShowsDefaultsAndCalculateFillsTheSchedule()
        Assert.Equal("$100,000.00", form.txtLoanAmount.Text)
        Assert.Equal("4.0 %", form.txtInterest.Text)
        Assert.Equal("30", form.txtLoanPeriod.Text)
        Assert.Equal("$0.00", form.txtExtraPayments.Text)

        form.btnCalculate.PerformClick()

        ' 100,000 at 4 % a year is 1/300 a month over 360 months, which gives a payment of about
        ' 477.415. 360 such payments come to about 171,869.51, so interest is 71,869.51.
        Assert.Equal("$477.42", form.txtPayment.Text)
        Assert.Equal("360", form.txtNumberOfPayments.Text)
        Assert.Equal("360", form.txtActualPayments.Text)
        Assert.Equal("$71,869.51", form.txtTotalInterest.Text)
        Assert.Equal(360, form.dgPayments.Rows.Count)
        ' Cell 7 is the ending balance, which must reach exactly zero on the last month.
        Assert.Equal("$0.00", form.dgPayments.Rows(359).Cells(7).Value)
    End Sub

    <Fact>
    Public Sub ExtraPaymentsShortenTheScheduleAndAddUpAsEarlyPayments()
        form.txtExtraPayments.Text = "100"

        form.btnCalculate.PerformClick()

        Dim payments As Integer = CInt(form.txtActualPayments.Text)
        Assert.InRange(payments, 1, 359)
        Assert.Equal(payments, form.dgPayments.Rows.Count)
        ' The last, capped month adds no extra amount to the total.
        Assert.Equal((100 * (payments - 1)).ToString("C2"), form.txtEarlyPayments.Text)
        Dim lastRow As DataGridViewRow = form.dgPayments.Rows(payments - 1)
        Assert.Equal("$0.00", lastRow.Cells(7).Value)
        ' Cell 4 is the total payment, which stays below the scheduled 477.42 plus the extra 100
        ' because the last month is capped.
        Assert.True(CDbl(lastRow.Cells(4).Value) < 577.42)
    End Sub

    <Fact>
    Public Sub EmptyFieldsAreAskedFor()
        ' OK dismisses each missing-field note, and the titles are kept in the order they
        ' appeared.
        Using watcher As New DialogWatcher(form, "OK")
            form.txtLoanAmount.Text = ""
            form.btnCalculate.PerformClick()
            form.txtLoanAmount.Text = "100000"
            form.txtInterest.Text = ""
            form.btnCalculate.PerformClick()
            Assert.Equal({"Specify loan amount", "Specify interest rate"}, watcher.Titles)
            Assert.Equal("", form.txtPayment.Text)

            ' An empty period is asked for, and the calculation does not run.
            form.txtInterest.Text = "4"
            ' With all fields filled, this click fills the grid with 360 rows, so the count below
            ' shows the next click left it untouched.
            form.btnCalculate.PerformClick()
            form.txtLoanPeriod.Text = ""
            form.btnCalculate.PerformClick()
            Assert.Equal("Specify loan length", watcher.Titles.Last())
            Assert.Equal(360, form.dgPayments.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFieldsAndTheGridWhenConfirmed()
        form.btnCalculate.PerformClick()
        ' Clear asks for confirmation first, and Yes lets it go ahead.
        Using watcher As New DialogWatcher(form, "Yes")
            form.btnClear.PerformClick()
        End Using

        Assert.Equal(0, form.dgPayments.Rows.Count)
        For Each box As TextBox In {form.txtLoanAmount, form.txtInterest, form.txtLoanPeriod, form.txtExtraPayments, form.txtPayment, form.txtNumberOfPayments, form.txtActualPayments, form.txtEarlyPayments, form.txtTotalInterest}
            Assert.Equal("", box.Text)
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        form.ExitToolStripMenuItem.PerformClick()

        ' Closing the main form also disposes it.
        Assert.True(form.IsDisposed)
    End Sub

End Class
