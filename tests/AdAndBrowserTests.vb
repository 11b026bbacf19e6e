Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Runs frmMain against the ad server and the open-log that StandIns starts, checking when the
''' banner shows, what the Donate menu opens and how a held mouse press on the banner behaves. Each
''' test writes the ad text to StandIns.AdFile before the form is built, since the form fetches it
''' as it starts. The class owns one StandIns per test and disposes it, which stops the server and
''' deletes its files.
''' </summary>
Public Class AdAndBrowserTests
    Implements IDisposable

    Private ReadOnly standIns As New StandIns()

    Private Function StartWithAd(ByVal ad As String) As frmMain
        ' The file must be written first, because the form fetches the ad while it is being shown.
        File.WriteAllText(standIns.AdFile, ad)
        Dim form As New frmMain()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub AGoodAdLinkKeepsTheBannerShown()
        Using form As frmMain = StartWithAd("https://www.ratetables.example/offer" & vbNewLine)
            ' The form requests the ad text through the http_proxy that StandIns set, so the
            ' server's printed line names that request.
            Assert.Equal("GET http://www.ratetables.example/mortgagelink.txt", standIns.ServerLine())
            Assert.True(form.WebBrowser1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnAdLinkOfAnotherSchemeHidesTheBanner()
        ' A link with any scheme the form does not accept leads it to hide the browser.
        Using form As frmMain = StartWithAd("ftp://www.ratetables.example/offer")
            Assert.False(form.WebBrowser1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnAdServerThatNeverAnswersDoesNotHoldUpTheWindow()
        ' Port 0 lets the system choose a free port. The listener accepts connections but never
        ' replies, so a blocking fetch would hang.
        Dim silent As New TcpListener(IPAddress.Loopback, 0)
        silent.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://" & silent.LocalEndpoint.ToString())
        ' Stopping the listener drops the waiting request, so a form that would wait forever fails here.
        Threading.Tasks.Task.Delay(30000).ContinueWith(Sub(t) silent.Stop())
        Dim started As Stopwatch = Stopwatch.StartNew()
        Using form As New frmMain()
            form.Show()
            ' The window must finish showing well before the 30 seconds at which the listener is
            ' stopped.
            Assert.InRange(started.Elapsed.TotalSeconds, 0, 15)
        End Using
        silent.Stop()
    End Sub

    <Fact>
    Public Sub DonateInfoOpensTheDonationPage()
        Using form As frmMain = StartWithAd("")
            form.InfoToolStripMenuItem.PerformClick()
            ' Opened waits one second for the page to be logged, then returns every line logged so
            ' far.
            Assert.Equal({"http://www.ratetables.example/?page_id=13"}, standIns.Opened(1))
        End Using
    End Sub

    <Fact>
    Public Sub HoldingTheMouseOnTheBannerOpensItsPageOnce()
        Using form As frmMain = StartWithAd("http://www.ratetables.example/")
            ' The centre of the banner, in screen coordinates, because the mouse tool moves the
            ' real pointer.
            Dim banner As Point = form.PointToScreen(New Point(form.WebBrowser1.Left + form.WebBrowser1.Width \ 2, form.WebBrowser1.Top + form.WebBrowser1.Height \ 2))
            ' Same x but 20 pixels into the payment grid: a press off the banner must open
            ' nothing.
            Press(New Point(banner.X, form.PointToScreen(form.dgPayments.Location).Y + 20))
            Assert.Empty(standIns.Opened(0.5))
            Press(banner)
            ' Exactly one entry shows a half-second hold opens the page once, not once per repeat.
            Assert.Equal({"http://www.google.com"}, standIns.Opened(1))
        End Using
    End Sub

    ''' <summary>Holds the left button down at a screen point for half a second, as a person does.</summary>
    Private Sub Press(ByVal at As Point)
        ' WaitForExit makes sure the button is down before the hold starts.
        Process.Start("xdotool", String.Format("mousemove {0} {1} mousedown 1", at.X, at.Y)).WaitForExit()
        ' Opened pumps the form's messages while it waits, so the form sees the held button.
        standIns.Opened(0.5)
        Process.Start("xdotool", "mouseup 1").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        standIns.Dispose()
    End Sub

End Class
