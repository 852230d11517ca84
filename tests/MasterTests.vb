Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' xUnit builds one Site for the whole class and disposes it after the last test.
''' </summary>
Public Class MasterTests
    Implements IClassFixture(Of Site)

    ''' <summary>
    ''' Redirects are not followed so the logout test can inspect the 302 itself; xUnit makes a new
    ''' instance per test, so cookies never carry between tests.
    ''' </summary>
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(Site.Url)}

    <Fact>
    Public Sub LoginPageShowsFullSiteAndYearButHidesLinksAndLogout()
        Dim html = Client.GetStringAsync("/mobile/obsalia/login.aspx").Result
        Assert.Contains("| <a href='/obsalia/login.aspx?mobile=0'", html)
        Assert.Contains("<span id=""ctl00_lblCopyYear"">" & Date.Now.Year & "</span>", html)
        Assert.Contains("<table id=""ctl00_tblExternalLinks"" style=""display:none;"">", html)
        Assert.DoesNotContain(">Logout</a>", html)
    End Sub

    <Fact>
    Public Sub RewardStatusShowsLinksButNoFullSite()
        Dim html = Client.GetStringAsync("/mobile/obsalia/rewardstatus.aspx").Result
        Assert.Contains("<table id=""ctl00_tblExternalLinks"">", html)
        Assert.DoesNotContain("Full Site", html)
    End Sub

    <Fact>
    Public Sub LogoutSignsOutAndGoesToLogin()
        ' The handler keeps cookies set here, so the next request arrives signed in and shows
        ' Logout.
        Client.GetStringAsync("/signin.aspx").Wait()
        Dim html = Client.GetStringAsync("/mobile/obsalia/rewardstatus.aspx").Result
        Assert.Contains(">Logout</a>", html)
        ' Posts back as the Logout link button; ASP.NET needs the page's view state and event
        ' validation, scraped from its hidden inputs, to accept the event.
        Dim form As New Dictionary(Of String, String) From {{"__EVENTTARGET", "ctl00$lbtnLogout"}}
        For Each name In {"__VIEWSTATE", "__EVENTVALIDATION"}
            form(name) = Regex.Match(html, "id=""" & name & """ value=""([^""]*)""").Groups(1).Value
        Next
        Dim answer = Client.PostAsync("/mobile/obsalia/rewardstatus.aspx", New FormUrlEncodedContent(form)).Result
        Assert.Equal(HttpStatusCode.Found, answer.StatusCode)
        Assert.Equal("/mobile/obsalia/login.aspx", answer.Headers.Location.OriginalString)
        ' The auth cookie must be cleared by resending it empty with an expiry in the past.
        Assert.Contains(answer.Headers.GetValues("Set-Cookie"), Function(c) c.StartsWith(".MONOAUTH=;") AndAlso c.Contains("expires=Tue, 12 Oct 1999"))
        Assert.DoesNotContain(">Logout</a>", Client.GetStringAsync("/mobile/obsalia/login.aspx").Result)
    End Sub
End Class
