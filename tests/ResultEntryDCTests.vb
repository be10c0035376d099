Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The DC result entry page as the host serves it (tests/run starts it on tests/TestData.sql), driven as a browser drives it.</summary>
Public Class ResultEntryDCTests

    Private Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8181")

    ''' <summary>One browser: its session cookie and the page it shows.</summary>
    Private Class Browser
        ''' <summary>
        ''' Each Browser has its own cookie container, so the session cookie set at sign-in goes
        ''' with every later request of that Browser and with no other one. Tests that need another
        ''' user or lab therefore make a new Browser. The handler follows redirects, which the
        ''' sign-in round trip relies on.
        ''' </summary>
        Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {.BaseAddress = New Uri(Site)}
        ''' <summary>
        ''' Open sets this address and PostBack posts to it, so Open must come before any PostBack.
        ''' </summary>
        Private Url As String
        ''' <summary>
        ''' Markup of the last Open. PostBack scrapes its fields from here and never updates it, so
        ''' tests call Open again to see what a postback stored.
        ''' </summary>
        Public Html As String

        ''' <summary>
        ''' With no user the Browser has no session, which the not-signed-in test needs.
        ''' </summary>
        Public Sub New(Optional user As String = Nothing, Optional lab As String = "L1")
            ' The ReturnUrl points back at the sign-in form, so the redirect after posting ends on
            ' a plain GET of that form rather than on a page under test.
            If user IsNot Nothing Then SignIn("/SignIn.aspx?ReturnUrl=%2fSignIn.aspx", user, lab)
        End Sub

        Public Function SignIn(path As String, user As String, Optional lab As String = "L1") As HttpResponseMessage
            ' Only the user and lab vary. The user name repeats the user code, and the hospital is
            ' always H1 and the outlet O1. The response returned is the one reached after any
            ' redirect.
            Return Send(path, New Dictionary(Of String, String) From {{"UserCode", user}, {"UserName", user}, {"HoCode", "H1"}, {"LbCode", lab}, {"OutletCode", "O1"}})
        End Function

        Public Function Open(bill As String, Optional ptype As String = "") As String
            Url = "/LabResult/ResultEntryDC.aspx?BmcSlno=" & bill & "&bmcCnt=1&PdCode=CBC&Pdsubcode=DC&Ptype=" & ptype
            ' GetStringAsync throws on a non-success status, so a failing page fails the test
            ' here.
            Html = Client.GetStringAsync(Url).Result
            Return Html
        End Function

        ''' <summary>An UpdatePanel postback of the shown page, with its fields as a browser sends them: no buttons, no disabled
        ''' fields, ticked boxes only; then the changes. Answers the response with its JSON escapes undone.</summary>
        Public Function PostBack(target As String, Optional changes As Dictionary(Of String, String) = Nothing) As String
            Dim fields As New Dictionary(Of String, String)
            ' Only input tags whose attributes are written with double quotes are seen.
            For Each input As Match In Regex.Matches(Html, "<input ([^>]*)>")
                ' Values are HTML-decoded so the form posts the text rather than its entities, for
                ' example &amp; is posted as &.
                Dim attrs = Regex.Matches(input.Groups(1).Value, "(\w+)=""([^""]*)""").ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
                ' Every input on the page must carry a type attribute, or the lookup throws
                ' KeyNotFoundException.
                If Not {"button", "submit"}.Contains(attrs("type")) AndAlso Not attrs.ContainsKey("disabled") AndAlso (attrs("type") <> "checkbox" OrElse attrs.ContainsKey("checked")) Then
                    ' A ticked box with no value posts "on", as browsers do. An input that repeats
                    ' a name overwrites the earlier one.
                    fields(attrs("name")) = If(attrs.GetValueOrDefault("value"), If(attrs("type") = "checkbox", "on", ""))
                End If
            Next
            ' The remarks are a textarea, not an input, so they are read separately, up to the
            ' first "<". If there is no match, the field posts as empty.
            fields("txtremarks") = WebUtility.HtmlDecode(Regex.Match(Html, "<textarea name=""txtremarks""[^>]*>([^<]*)<").Groups(1).Value)
            ' For a partial postback the script manager's field names the UpdatePanel, updMessage,
            ' and the control that raised it.
            fields("ScriptManager1") = "updMessage|" & target
            fields("__ASYNCPOST") = "true"
            ' btnTempSave posts its own name, as a clicked submit button does. Any other target is
            ' raised through __EVENTTARGET instead.
            If target = "btnTempSave" Then fields(target) = "" Else fields("__EVENTTARGET") = target
            ' Changes are applied last so they override the scraped values. For example,
            ' {"txtNeutro","61"} replaces the value shown on the page.
            For Each change In If(changes, New Dictionary(Of String, String))
                fields(change.Key) = change.Value
            Next
            Dim request As New HttpRequestMessage(HttpMethod.Post, Url) With {.Content = New FormUrlEncodedContent(fields)}
            ' This header makes the page answer with an UpdatePanel delta rather than the full
            ' page.
            request.Headers.Add("X-MicrosoftAjax", "Delta=true")
            Return Regex.Unescape(Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result)
        End Function

        ''' <summary>What the print preview shows of the rows that Print or View Previous left in the session.</summary>
        Public Function Preview() As String
            ' The rows live in this Browser's session, so this only shows something after a Print
            ' or View Previous postback on the same Browser.
            Return Send("/LabResult/ResultPrintPreview.aspx").Content.ReadAsStringAsync().Result
        End Function

        Public Function Send(path As String, Optional form As Dictionary(Of String, String) = Nothing) As HttpResponseMessage
            ' A form makes this a POST and no form a GET. Unlike GetStringAsync, an error status
            ' does not throw here.
            Return If(form Is Nothing, Client.GetAsync(path), Client.PostAsync(path, New FormUrlEncodedContent(form))).Result
        End Function
    End Class

    Private Shared Function Value(html As String, id As String) As String
        ' Matches only when the value attribute follows the id in the same tag, and gives "" when
        ' there is none. The id goes into the pattern unescaped.
        Return Regex.Match(html, "id=""" & id & """[^>]*value=""([^""]*)""").Groups(1).Value
    End Function

    Private Shared Function Tag(html As String, id As String) As String
        ' The whole opening tag, so tests can look for checked, disabled or a style on it.
        Return Regex.Match(html, "<\w+ [^>]*id=""" & id & """[^>]*>").Value
    End Function

    Private Shared Function Text(html As String, id As String) As String
        ' Text up to the first "<" after the tag, whitespace included.
        Return Regex.Match(html, "id=""" & id & """[^>]*>([^<]*)<").Groups(1).Value
    End Function

    ''' <summary>The bill lines of the bill's rows in the print preview.</summary>
    Private Shared Function PreviewedLines(browser As Browser, bill As String) As IEnumerable(Of String)
        ' Captures the one-digit cell that directly follows the bill's cell, that is, the line
        ' number of each previewed row.
        Return Regex.Matches(browser.Preview(), "<td>" & bill & "</td><td>(\d)</td>").Select(Function(m) m.Groups(1).Value)
    End Function

    <Fact>
    Public Sub OpenShowsTheBillsHeader()
        Dim html As String = New Browser("U1").Open("T1")
        Assert.Equal("BN1", Text(html, "DivBillNo"))
        Assert.Equal("P1", Text(html, "DivPatNo"))
        Assert.Equal("Mr. Test One", Text(html, "DivpatientName"))
        Assert.Equal("Male/45Y 2M 10D", Text(html, "DivPtAge"))
        Assert.Equal("Dr. Doc", Text(html, "DivDocName"))
        Assert.Equal("IP", Text(html, "DivpatType"))
        Assert.Equal("S1", Text(html, "DivSampleNo"))
        ' Accepts any elapsed time from 0 Hr 10 Min to 0 Hr 19 Min.
        Assert.Matches("^0 Hr 1\d Min$", Text(html, "DivSampleTime"))
        Assert.Equal("W1", Text(html, "divWorkListNo"))
        Assert.Equal("Differential Count", Text(html, "lblProcName"))
        Assert.Equal("LT1", Value(html, "hidlabtechcode"))
        Assert.Equal("Tech One", Value(html, "txtlabtech"))
        ' hdnMode is empty when nothing has been entered yet; the edit test expects "E".
        Assert.Equal("", Value(html, "hdnMode"))
        ' Trim is needed because the div may hold whitespace when T3 has no patient type.
        Assert.Equal("", Text(New Browser("U1").Open("T3"), "DivpatType").Trim)
    End Sub

    <Fact>
    Public Sub NotSignedInIsSentToSignInAndBack()
        Dim browser As New Browser()
        ' The final response's request URI is where the redirect ended up, which is the sign-in
        ' page carrying a ReturnUrl.
        Dim signIn As String = browser.Send("/LabResult/ResultEntryDC.aspx?BmcSlno=T1&bmcCnt=1&Pdsubcode=DC").RequestMessage.RequestUri.PathAndQuery
        Assert.StartsWith("/SignIn.aspx?ReturnUrl=", signIn)
        ' Posting to that URL signs in, and the redirect follows ReturnUrl back to the entry page
        ' with its full query.
        Dim page = browser.SignIn(signIn, "U1")
        Assert.Equal("/LabResult/ResultEntryDC.aspx?BmcSlno=T1&bmcCnt=1&Pdsubcode=DC", page.RequestMessage.RequestUri.PathAndQuery)
        Assert.Equal("BN1", Text(page.Content.ReadAsStringAsync().Result, "DivBillNo"))
    End Sub

    <Fact>
    Public Sub OpenAnEnteredResultShowsItInEditMode()
        Dim html As String = New Browser("U1").Open("T2")
        Assert.Equal("60", Value(html, "txtNeutro"))
        Assert.Equal("30", Value(html, "txtlymph"))
        Assert.Equal("Seen", Text(html, "txtremarks"))
        Assert.Equal("Tech Two", Value(html, "txtlabtech"))
        Assert.Contains("checked", Tag(html, "chkhideresult"))
        Assert.Contains("checked", Tag(html, "chkprovisionalresult"))
        Assert.Equal("E", Value(html, "hdnMode"))
        Assert.DoesNotContain("disabled", Tag(html, "btnPrint"))
    End Sub

    <Fact>
    Public Sub SaveStoresTheResultAndALaterSaveEditsItInPlace()
        Dim browser As New Browser("U1")
        browser.Open("T7")
        Assert.Contains("ShowError('Info','Data saved successfully')", browser.PostBack("btnTempSave", New Dictionary(Of String, String) From {{"txtNeutro", "61"}, {"txtremarks", "First"}}))
        ' The serial number of the first save is kept to check that the second save edits the same
        ' row.
        Dim slno As String = Value(browser.Open("T7"), "hidSrslno")
        Assert.Equal("61", Value(browser.Html, "txtNeutro"))
        Assert.Equal("E", Value(browser.Html, "hdnMode"))
        ' The reloaded page posts "First" back from its textarea, so the remarks survive a save
        ' that changes only the count and the provisional tick.
        Assert.Contains("Data saved successfully", browser.PostBack("btnTempSave", New Dictionary(Of String, String) From {{"txtNeutro", "62"}, {"chkprovisionalresult", "on"}}))
        browser.Open("T7")
        Assert.Equal(slno, Value(browser.Html, "hidSrslno"))
        Assert.Equal("62", Value(browser.Html, "txtNeutro"))
        Assert.Equal("First", Text(browser.Html, "txtremarks"))
        Assert.Contains("checked", Tag(browser.Html, "chkprovisionalresult"))
    End Sub

    <Fact>
    Public Sub SaveRefusesWithoutTechnicianAndOnAVerifiedResultAndSaysWhenItFails()
        Dim browser As New Browser("U3")
        browser.Open("T5")
        Assert.Contains("ShowError('Error','Please select technician')", browser.PostBack("btnTempSave"))
        ' The refused save stores nothing, so T5 still opens in new-entry mode.
        Assert.Equal("", Value(browser.Open("T5"), "hdnMode"))
        browser = New Browser("U1")
        browser.Open("T6")
        Assert.Contains("ShowError('Warning','Cannot save the result, Differential Count is already verified ');", browser.PostBack("btnTempSave", New Dictionary(Of String, String) From {{"txtNeutro", "1"}}))
        ' The verified result keeps its 50.
        Assert.Equal("50", Value(browser.Open("T6"), "txtNeutro"))
        browser.Open("T1")
        ' An unknown serial number makes the save fail with the generic error.
        Assert.Contains("ShowError('Error','There is an error')", browser.PostBack("btnTempSave", New Dictionary(Of String, String) From {{"hidSrslno", "999"}}))
        Assert.Equal("", Value(browser.Open("T1"), "hdnMode"))
    End Sub

    <Fact>
    Public Sub PrintSendsTheAllowedResultToThePreview()
        Dim browser As New Browser("U1")
        browser.Open("T2")
        Assert.Contains("PrintPreview('ResultPrintPreview.aspx?Page=ResultPrint');", browser.PostBack("btnPrint"))
        ' The previewed row gives the bill, line, bill number, procedure, subcode and sample of
        ' T2.
        Assert.Contains("<td>T2</td><td>1</td><td>BN2</td><td>CBC</td><td>DC</td><td>D</td><td>HAEM</td><td>S2</td>", browser.Preview())
    End Sub

    <Fact>
    Public Sub PrintRefusesHiddenWithoutTheRightBlockedAlwaysAndSaysWhenNothingIsEntered()
        Dim browser As New Browser("U3")
        browser.Open("T2")
        ' U3 may not print T2, whose hide-result box is ticked.
        Assert.Contains("ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", browser.PostBack("btnPrint"))
        browser = New Browser("U1")
        browser.Open("T3")
        ' T3 is refused even for U1.
        Assert.Contains("ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", browser.PostBack("btnPrint"))
        browser.Open("T5")
        Assert.Contains("ShowError('Warning','Entry completed results not found ');", browser.PostBack("btnPrint"))
    End Sub

    <Fact>
    Public Sub ViewPreviousSendsTheBillsAllowedResultsToThePreview()
        Dim browser As New Browser("U3")
        browser.Open("T4")
        Assert.Contains("PrintPreview('ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P');", browser.PostBack("btnViewpreResult"))
        Assert.Equal({"1"}, PreviewedLines(browser, "T4"))
        browser = New Browser("U1")
        browser.Open("T4")
        browser.PostBack("btnViewpreResult")
        Assert.Equal({"1", "2"}, PreviewedLines(browser, "T4"))
        browser.Open("T5")
        Assert.Contains("ShowError('Error','No result found ');", browser.PostBack("btnViewpreResult"))
    End Sub

    <Fact>
    Public Sub VipAndVvipShowTheirTagAndTickHideResult()
        Dim browser As New Browser("U1")
        browser.Open("T1", "VIP")
        Assert.Contains("display:block", Tag(browser.Html, "divvip"))
        ' Only the tag that matches the patient type shows.
        Assert.Contains("display:none", Tag(browser.Html, "divvvip"))
        Assert.Contains("checked", Tag(browser.Html, "chkhideresult"))
        browser.Open("T1", "VVIP")
        Assert.Contains("display:block", Tag(browser.Html, "divvvip"))
        Assert.Contains("checked", Tag(browser.Html, "chkhideresult"))
        browser.Open("T1")
        ' Without a type, hide-result is not ticked.
        Assert.DoesNotContain("checked", Tag(browser.Html, "chkhideresult"))
    End Sub

    <Fact>
    Public Sub ElapsedTimeIsRedPastTheTurnaroundTimeAndYellowFromHalfOfIt()
        Dim browser As New Browser("U1")
        ' T1 is within half of the turnaround time, T5 past half and T6 past all of it.
        Assert.DoesNotContain("background-color", Tag(browser.Open("T1"), "DivSampleTime"))
        Assert.Contains("background-color:yellow", Tag(browser.Open("T5"), "DivSampleTime"))
        Assert.Contains("background-color:red", Tag(browser.Open("T6"), "DivSampleTime"))
    End Sub

    <Fact>
    Public Sub LabSettingsHideTheWorklistAndSampleBlocks()
        Dim html As String = New Browser("U1", "L2").Open("T1")
        ' The whole markup is searched, so these blocks must not be rendered at all. "DivSample"
        ' also covers DivSampleNo and DivSampleTime.
        Assert.DoesNotContain("DivworkList", html)
        Assert.DoesNotContain("DivSample", html)
        Assert.DoesNotContain("DivElapse", html)
        Assert.Contains("id=""DivBillNo""", html)
    End Sub

    <Fact>
    Public Sub RightsShowTheProvisionalMarkUnlockTheTechnicianAndAllowPrintOfHiddenResults()
        Dim html As String = New Browser("U1").Open("T2")
        Assert.Contains("display:inline-block", Tag(html, "chkprovisionalresult"))
        Assert.DoesNotContain("disabled", Tag(html, "txtlabtech"))
        ' U1 gets the script that enables Print, U2 the script that disables it, and U3 does not
        ' see the provisional mark.
        Assert.Contains("$('#btnPrint').removeAttr('disabled');", html)
        html = New Browser("U2").Open("T2")
        Assert.Contains("display:inline-block", Tag(html, "chkprovisionalresult"))
        Assert.Contains("disabled", Tag(html, "txtlabtech"))
        Assert.Contains("$('#btnPrint').attr('disabled','disabled');", html)
        Assert.DoesNotContain("removeAttr", html)
        html = New Browser("U3").Open("T2")
        Assert.Contains("display:none", Tag(html, "chkprovisionalresult"))
        Assert.Contains("disabled", Tag(html, "txtlabtech"))
    End Sub

End Class
