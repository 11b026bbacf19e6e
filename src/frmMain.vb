' Builds a monthly mortgage amortization schedule from the loan amount, yearly interest rate, term
' in years and an optional extra monthly payment. Calculate_Click checks the inputs, and
' CalculateLoan fills dgPayments with one row per payment plus the summary totals. The print and
' export menu items read that grid back: the PrintDocument handlers draw it across as many pages
' as needed, and ExportData writes it as comma-separated text. On load the form fetches a banner
' address from a web server and shows it in WebBrowser1. Timer1 polls the mouse and opens a fixed
' address when the banner is clicked.
Imports System.IO
Imports System.Net
Imports System.Drawing.Printing

''' <summary>
''' Each handler reads or writes the shared text boxes and grid directly. The only state kept
''' between events is the print-position fields and the next time a banner click is accepted.
''' </summary>
Public Class frmMain
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Pressing Enter runs the same validation and calculation as clicking the Calculate
        ' button.
        If e.KeyCode = Keys.Enter Then
            btnCalculate.PerformClick()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default inputs are $100,000 at 4 %. These show up as currency and percent text, which
        ' CalculateLoan must parse back into numbers.
        txtLoanAmount.Text = CDbl(100000).ToString("C2")
        txtInterest.Text = "4.0 %"
        txtExtraPayments.Text = CDbl(0).ToString("C2")
        GetAdvertisement()
    End Sub

    ''' <summary>
    ''' The server's reply body is expected to be one absolute web address. Anything else, including
    ''' a failed or timed-out request, hides the banner.
    ''' </summary>
    Public Sub GetAdvertisement()
        Dim myAdServer As String = "http://www.ratetables.example/mortgagelink.txt"
        Try
            Dim req As WebRequest = WebRequest.Create(myAdServer)
            ' Requests go through the system proxy settings and use the current user's
            ' credentials, so they work behind an authenticating proxy.
            Dim webProxy As IWebProxy = WebRequest.GetSystemWebProxy()
            webProxy.Credentials = CredentialCache.DefaultCredentials
            req.Proxy = webProxy
            req.Method = "GET"
            ' Because this runs from Load, the form waits for the server's reply before it
            ' appears, so a server that does not answer is given up on after 5 seconds.
            req.Timeout = 5000
            Dim nextAd As String
            Using resp As WebResponse = req.GetResponse(), respStream As New StreamReader(resp.GetResponseStream())
                nextAd = respStream.ReadToEnd
            End Using
            Dim adUri As Uri = Nothing
            ' Only http and https addresses are navigated to. Surrounding whitespace from the text
            ' file is trimmed first, and an empty reply short-circuits before parsing.
            If nextAd <> "" AndAlso Uri.TryCreate(nextAd.Trim(), UriKind.Absolute, adUri) AndAlso _
               (adUri.Scheme = Uri.UriSchemeHttp OrElse adUri.Scheme = Uri.UriSchemeHttps) Then
                WebBrowser1.Navigate(adUri)
            Else
                WebBrowser1.Visible = False
            End If
        Catch ex As Exception
            WebBrowser1.Visible = False
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the whole schedule from the current input text. Each month's interest is charged
    ''' on the balance that is still owed, so extra payments shorten the loan and reduce total
    ''' interest.
    ''' </summary>
    Public Sub CalculateLoan()

        Try
            ' A text that fails to convert ends the calculation here, before the grid is cleared,
            ' and the error is shown.
            Dim loanAmount As Double = CDbl(txtLoanAmount.Text)
            Dim endingBalance As Double = loanAmount
            Dim principalAmt, interestAmount, totalInterest As Double
            ' The percent sign added by txtInterest_Leave is removed before converting. For
            ' example, "4.0 %" becomes 4.0, which becomes a yearly rate of 0.04.
            Dim interestRate As Double = CDbl(txtInterest.Text.Replace("%", "").Trim) / 100
            ' Payments are monthly, so the yearly rate is split evenly: 0.04 / 12 ≈ 0.0033333 per
            ' month.
            Dim monthlyInterestRate As Double = interestRate / 12
            Dim loanPeriod As Integer = CInt(txtLoanPeriod.Text)
            Dim extraPayment As Double = CDbl(txtExtraPayments.Text)
            ' The scheduled number of payments, for example 30 years × 12 = 360.
            Dim numberOfPayments As Integer = 12 * loanPeriod
            Dim regularPayment As Double
            Dim totalPayment As Double
            Dim payments As Integer
            Dim totalEarlyPayments As Double

            ' Pmt returns the payment as a negative cash flow, so it is negated. For $100,000 at
            ' 0.04/12 over 360 months this gives about $477.42. The payment stays fixed for the
            ' whole loan even when extra payments shorten it.
            regularPayment = Pmt(monthlyInterestRate, numberOfPayments, loanAmount) * -1

            dgPayments.Rows.Clear()
            ' Each pass handles one month. The balance left after that month becomes the next
            ' month's starting balance.
            Do Until endingBalance <= 0
                loanAmount = endingBalance
                totalPayment = extraPayment + regularPayment
                ' The interest part of period 1 on the current balance equals one month's interest
                ' on that balance: $100,000 × 0.04 / 12 = $333.33. Because period 1 is used on
                ' every pass, interest follows the real remaining balance rather than the original
                ' schedule.
                interestAmount = IPmt(monthlyInterestRate, 1, numberOfPayments, loanAmount) * -1
                totalInterest = totalInterest + interestAmount
                principalAmt = totalPayment - interestAmount
                endingBalance = loanAmount + interestAmount - totalPayment
                ' A leftover balance that rounds to $0.00 produces no row and is not counted. Its
                ' ending balance is still below zero, so the loop ends.
                If Math.Round(loanAmount, 2) > 0 Then
                    payments += 1
                    ' The last payment is cut down to whatever is still owed. For example, with
                    ' $300.00 left, $1.00 interest and $477.42 due, the payment becomes $301.00,
                    ' the principal $300.00 and the ending balance 0.
                    If totalPayment > loanAmount + interestAmount Then
                        totalPayment = loanAmount + interestAmount
                        principalAmt = loanAmount
                        endingBalance = loanAmount + interestAmount - totalPayment
                    Else
                        ' Extra payments are only added to the total in full months. In the capped
                        ' final month the extra amount is not counted.
                        totalEarlyPayments = totalEarlyPayments + extraPayment
                    End If
                    dgPayments.Rows.Add(payments, loanAmount.ToString("C2"), regularPayment.ToString("C2"), extraPayment.ToString("C2"), totalPayment.ToString("C2"), principalAmt.ToString("C2"), interestAmount.ToString("C2"), endingBalance.ToString("C2"))
                End If
            Loop

            txtPayment.Text = regularPayment.ToString("C2")
            ' payments is the actual count of payments. It can be lower than the scheduled
            ' numberOfPayments shown on the next line when extra payments pay the loan off early.
            txtActualPayments.Text = payments
            txtNumberOfPayments.Text = numberOfPayments
            txtTotalInterest.Text = totalInterest.ToString("C2")
            txtEarlyPayments.Text = totalEarlyPayments.ToString("C2")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericField_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoanAmount.KeyPress, txtInterest.KeyPress, txtExtraPayments.KeyPress, txtEarlyPayments.KeyPress, txtActualPayments.KeyPress
        ' vbBack is the backspace character. Allowing it keeps deletion working while every other
        ' key is rejected.
        Dim allowedKeys As String = "0123456789." & vbBack
        ' allow digits, the decimal point and the back space key
        If InStr(allowedKeys, e.KeyChar) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Calculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        ' The checks run in order, and only the first empty required field is reported and
        ' focused. The extra-payment box is not checked here.
        If txtLoanAmount.Text = "" Then
            MessageBox.Show("Please specify a loan amount.", "Specify loan amount", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtLoanAmount.Focus()
        ElseIf txtInterest.Text = "" Then
            txtInterest.Focus()
            MessageBox.Show("Please specify an interest rate.", "Specify interest rate", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If txtLoanPeriod.Text = "" Then
                txtLoanPeriod.Focus()
                MessageBox.Show("Please specify a length of the loan.", "Specify loan length", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            CalculateLoan()
        End If
    End Sub

    Private Sub txtLoanAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoanAmount.Leave
        If IsNumeric(txtLoanAmount.Text) Then
            ' Re-displays the amount as currency, for example 250000 becomes $250,000.00.
            txtLoanAmount.Text = CDbl(txtLoanAmount.Text).ToString("C2")
        End If
    End Sub

    Private Sub txtLoanAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoanAmount.TextChanged

    End Sub

    Private Sub txtInterest_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterest.Leave
        If IsNumeric(txtInterest.Text) Then
            Dim dblInterest As Double = CDbl(txtInterest.Text)
            ' Values of 1 or more are taken as percentages. Values below 1 are taken as fractions,
            ' so 0.045 becomes 4.5 %. Either way the text is rounded to three decimals.
            If dblInterest >= 1 Then
                txtInterest.Text = Math.Round(dblInterest, 3) & " %"
            Else
                dblInterest = dblInterest * 100
                txtInterest.Text = Math.Round(dblInterest, 3) & " %"
            End If
        End If
    End Sub

    Private Sub dgPayments_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPayments.MouseEnter
        ' Gives the grid focus as soon as the pointer enters it, so its input reaches the grid
        ' without a click first.
        dgPayments.Focus()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing is offered only after a schedule has been calculated. Otherwise the user gets a
        ' message instead of the print dialog.
        If dgPayments.RowCount > 0 Then
            Dim myPrintDialog As New PrintDialog
            myPrintDialog.Document = PrintDocument1
            myPrintDialog.UseEXDialog = True
            If myPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DocumentName = "LoanPayments"
                PrintDocument1.Print()
            End If
        Else
            MessageBox.Show("There is nothing to print.", "No data", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' These fields carry state across PrintPage calls for one print job. BeginPrint resets them,
    ''' and iRow is what lets each new page resume where the previous one stopped.
    ''' </summary>
    Public iCellHeight As Int32 'height of the dgPayments dataGridView cell
    Public iRow As Int32 'current row count
    Public bFirstPage As Boolean 'Is this the first page
    Public bNewPage As Boolean 'Does this page need a new header?
    Public iTotalWidth As Int32 'width of the columns in the page
    Public iHeaderHeight As Int32 'height of the column header
    Public strFormat As New StringFormat ' Formats the contents of a cell so words wrap correctly
  
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Try
            strFormat.Alignment = StringAlignment.Near
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Trimming = StringTrimming.EllipsisCharacter
            iCellHeight = 0
            iRow = 0
            bFirstPage = True
            bNewPage = True
            iTotalWidth = 0
            ' iTotalWidth is the on-screen width of all columns together. PrintPage uses it to
            ' scale each column to the page's printable width.
            For Each Col As DataGridViewColumn In dgPayments.Columns
                iTotalWidth += Col.Width
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' Mono's libgdiplus draws text without the page unit's scale, so in Display units
            ' (hundredths of an inch) a printer page's text misses its cells. Points, scaled from
            ' hundredths, are the same size, and there text and lines agree. Mono keeps one
            ' Graphics for all pages, so the scale is set, not added to.
            e.Graphics.PageUnit = GraphicsUnit.Point
            ' Scaling points by 0.72 makes one drawing unit equal one hundredth of an inch (100 ×
            ' 0.72 = 72 points = 1 inch). MarginBounds, which is given in hundredths of an inch,
            ' can then be used as is.
            e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            Dim iLeftMargin As Int32 = e.MarginBounds.Left
            Dim iTopMargin As Int32 = e.MarginBounds.Top
            Dim bMorePagesToPrint As Boolean = False
            Dim iTmpWidth As Int32 = 0
            Dim columnCount As Integer

            'count the number of columns
            For Each GridCol As System.Windows.Forms.DataGridViewColumn In dgPayments.Columns
                columnCount += 1
            Next

            ' VB array bounds are upper limits, so these hold columnCount + 1 slots.
            Dim arrColumnLefts(columnCount) As Int32 ' holds the left boundary of each column on the page
            Dim arrColumnWidths(columnCount) As Int32 'holds the width of each column

            Dim i As Integer = 0
            For Each GridCol As System.Windows.Forms.DataGridViewColumn In dgPayments.Columns
                'calculate the percent of page of this column by its width versus the others
                iTmpWidth = CType(Math.Floor(GridCol.Width / iTotalWidth * iTotalWidth * (e.MarginBounds.Width / iTotalWidth)), Int32)
                ' The header height is overwritten for each column, so the last column's measured
                ' text height plus 11 padding units is used for the whole header row.
                iHeaderHeight = CInt(e.Graphics.MeasureString(GridCol.HeaderText, GridCol.HeaderCell.InheritedStyle.Font, iTmpWidth).Height) + 11
                'save all the left boundaries for reference sake because I use them repeatedly for each cell
                arrColumnLefts(i) = iLeftMargin
                arrColumnWidths(i) = iTmpWidth
                iLeftMargin += iTmpWidth
                i += 1
            Next

            'loop through all the rows in the data set until a row extends
            'beyond the bottom of the page
            While iRow <= dgPayments.Rows.Count - 1

                Dim GridRow As DataGridViewRow = dgPayments.Rows(iRow)
                'always add a little padding around the cells
                iCellHeight = GridRow.Height + 5

                Dim iCount As Integer = 0

                'if the bottom of the cell is close to the bottom of the page
                If iTopMargin + iCellHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                    bNewPage = True
                    bFirstPage = False
                    bMorePagesToPrint = True
                    Exit While
                ElseIf bNewPage Then
                    'Draw Header
                    Using fntBold As New Font(dgPayments.Font, FontStyle.Bold)
                        ' The title sits above the top margin, its own text height plus 13 units
                        ' higher, leaving the area inside the margins for the table.
                        e.Graphics.DrawString("LoanPayments", fntBold, System.Drawing.Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - e.Graphics.MeasureString("LoanPayments", fntBold, e.MarginBounds.Width).Height - 13)

                        'draw date
                        Dim dtToday As Date = Date.Today
                        ' The date uses the title's vertical position. It is moved right by its
                        ' measured width so that it ends at the right margin.
                        e.Graphics.DrawString(dtToday, fntBold, System.Drawing.Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(dtToday, fntBold, e.MarginBounds.Width).Width), e.MarginBounds.Top - e.Graphics.MeasureString("LoanPayments", fntBold, e.MarginBounds.Width).Height - 13)
                    End Using

                    'draw columns
                    iTopMargin = e.MarginBounds.Top
                    For Each GridCol As DataGridViewColumn In dgPayments.Columns
                        e.Graphics.FillRectangle(Brushes.LightGray, New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight))
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight))
                        Using brHeader As New SolidBrush(GridCol.HeaderCell.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(GridCol.HeaderText, GridCol.HeaderCell.InheritedStyle.Font, brHeader, New RectangleF(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iHeaderHeight), strFormat)
                        End Using
                        iCount += 1
                    Next
                    ' The header is drawn only once per page. Clearing bNewPage makes later rows
                    ' on the same page skip it.
                    bNewPage = False
                    ' Rows start just below the header.
                    iTopMargin += iHeaderHeight
                End If
                iCount = 0
                'Draw Columns Contents                
                For Each Cel As DataGridViewCell In GridRow.Cells
                    ' Text is drawn only for non-empty cells, but every cell still gets its border
                    ' so the grid lines stay complete.
                    If Cel.Value.ToString <> "" Then
                        Using brCell As New SolidBrush(Cel.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(Cel.Value.ToString, Cel.InheritedStyle.Font, brCell, New RectangleF(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iCellHeight), strFormat)
                        End Using
                    End If
                    'Drawing Cells Borders 
                    e.Graphics.DrawRectangle(Pens.Black, New Rectangle(arrColumnLefts(iCount), iTopMargin, arrColumnWidths(iCount), iCellHeight))
                    iCount += 1
                Next
                iRow += 1
                iTopMargin += iCellHeight
            End While

            'If more lines exist, print another page.
            'Else go to last page.
            If bMorePagesToPrint = True Then
                ' Setting HasMorePages makes the print system raise PrintPage again, starting from
                ' the iRow saved above.
                e.HasMorePages = True
            Else
                'no more rows left to print.
                e.HasMorePages = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        If dgPayments.RowCount > 0 Then
            ExportData()
        Else
            MessageBox.Show("There is nothing to export.", "No data", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Public Sub ExportData()
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' StreamWriter creates the chosen file, or replaces it if it exists. Using closes
                ' it before the success message is shown.
                Using oDataFile As New StreamWriter(SaveFileDialog1.FileName)

                    Dim sRowData As String = ""

                    'output header
                    For Each dcColumn As DataGridViewColumn In dgPayments.Columns
                        sRowData = sRowData & dcColumn.HeaderText & ","
                    Next
                    ' Removes the comma added after the last header.
                    sRowData = sRowData.Substring(0, sRowData.Length - 1)
                    oDataFile.WriteLine(sRowData)

                    'output data
                    For Each drRow As DataGridViewRow In dgPayments.Rows
                        Dim iColLoop As Integer = 0
                        sRowData = ""
                        For Each dcColumn As DataGridViewColumn In dgPayments.Columns
                            ' Commas are removed from each value because currency text such as
                            ' $100,000.00 contains group separators that would split one value
                            ' into several fields. The separator between fields is added
                            ' afterwards.
                            sRowData = sRowData & drRow.Cells.Item(iColLoop).Value.ToString.Replace(",", "") & ","
                            iColLoop += 1
                        Next
                        sRowData = sRowData.Substring(0, sRowData.Length - 1)
                        oDataFile.WriteLine(sRowData)
                    Next
                End Using
                MessageBox.Show("File exported!", "Export complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MsgBox("There was an error writing to the file. Perhaps you already have it open." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            End Try

        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The YesNo and Question styles are added together to combine them into one button and
        ' icon choice.
        If MsgBox("Are you sure you want to clear the input fields and grid?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            dgPayments.Rows.Clear()
            txtLoanAmount.Clear()
            txtInterest.Clear()
            txtEarlyPayments.Clear()
            txtExtraPayments.Clear()
            txtTotalInterest.Clear()
            txtActualPayments.Clear()
            txtLoanPeriod.Clear()
            txtNumberOfPayments.Clear()
            txtPayment.Clear()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub txtExtraPayments_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtraPayments.Leave
        Dim ExtraAmount As Double
        ' Any text that does not parse as a number is replaced with $0.00, so the field always
        ' holds a value CalculateLoan can convert.
        If IsNumeric(txtExtraPayments.Text) Then
            ExtraAmount = CDbl(txtExtraPayments.Text)
        Else
            ExtraAmount = 0
        End If
        txtExtraPayments.Text = ExtraAmount.ToString("C2")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show(Me)
    End Sub

    Private Sub ApplyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyToolStripMenuItem.Click
        frmApply.Show()
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        OpenUrl("http://www.ratetables.example/?page_id=13")
    End Sub

    ''' <summary>
    ''' Opens the address in the user's browser. Where the shell cannot open a URL (Mono), the
    ''' desktop's xdg-open is asked instead.
    ''' </summary>
    Private Sub OpenUrl(ByVal url As String)
        Try
            ' The address is passed to the shell to open in the default browser. Only a
            ' Win32Exception, which the shell raises when it cannot handle the address, leads to
            ' the xdg-open fallback.
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", url)
        End Try
    End Sub

    ''' <summary>
    ''' Starts at Date's minimum value, so the first click is accepted straight away.
    ''' </summary>
    Private dtNextClick As Date

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer samples the button state instead of receiving click events. Holding the button
        ' across several ticks would otherwise open the page again on every tick, so clicks are
        ' ignored for 3 seconds after one is handled.
        If Date.Now < dtNextClick Then
            Exit Sub
        End If
        Dim ptAdSurfaceTopLeft As Point
        Dim ptAdSurfaceBottomRight As Point

        ptAdSurfaceTopLeft = WebBrowser1.Location
        ' The banner's bottom-right corner is its position plus its size, in the same client
        ' coordinates as Location.
        ptAdSurfaceBottomRight.X = WebBrowser1.Location.X + WebBrowser1.Width
        ptAdSurfaceBottomRight.Y = WebBrowser1.Location.Y + WebBrowser1.Height

        ' The mouse position is in screen coordinates, so the banner bounds are shifted by the
        ' screen position of the form's client area. The leftmost 10 px of the banner do not count.
        Dim ptClientOrigin As Point = Me.PointToScreen(Point.Empty)
        If Control.MousePosition.X > (ptClientOrigin.X + ptAdSurfaceTopLeft.X + 10) And _
        Control.MousePosition.X < (ptClientOrigin.X + ptAdSurfaceBottomRight.X) Then
            If Control.MousePosition.Y > (ptClientOrigin.Y + ptAdSurfaceTopLeft.Y) And _
              Control.MousePosition.Y < (ptClientOrigin.Y + ptAdSurfaceBottomRight.Y) Then

                ' A click only counts while the left button is down at the moment of the tick and
                ' both the form and the banner are visible. The hidden banner from a failed fetch
                ' is therefore never clickable.
                If Control.MouseButtons = MouseButtons.Left And Me.Visible And WebBrowser1.Visible Then
                    dtNextClick = Date.Now.AddSeconds(3)
                    OpenUrl("http://www.google.com")
                End If

            End If
        End If


    End Sub
End Class
