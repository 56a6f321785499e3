Imports System.Globalization

''' <summary>
''' The page's jobs through the started site, on TestData's rows: user U1 of hospital H1 sees the
''' groups G1 and G2, U2 sees G1.
''' </summary>
Public Class PageTests

    ''' <summary>
    ''' A new signed-in browser is created for each test.
    ''' </summary>
    Private ReadOnly _user As New Browser

    ''' <summary>
    ''' Resets the data, then signs in as U1 of hospital H1.
    ''' </summary>
    Public Sub New()
        TestData.Reset()
        _user.SignIn("U1", "H1")
    End Sub

    ''' <summary>
    ''' Dates are formatted as the page's date boxes show them, day first.
    ''' </summary>
    Private Shared Function DaysAgo(ByVal days As Integer) As String
        Return DateTime.Today.AddDays(-days).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub OpenTheList()
        ' This PACS row is why hdnSysatroPacs shows "Y".
        TestData.Execute("INSERT INTO app_setting VALUES ('PACS', 'Y')")
        Assert.Equal(200, _user.Open())
        ' The default range lists today's RAD1 orders in U1's groups G1 and G2.
        Assert.Equal("W001,W002,W003", _user.Orders())
        Assert.Equal(DaysAgo(0), _user.Control("txtTdate"))
        ' The From date is seven days back because rad_setting's backdays is 7; hidLabBackDays
        ' holds that number negated.
        Assert.Equal(DaysAgo(7), _user.Control("txtFdate"))
        Assert.Equal("-7", _user.Control("hidLabBackDays"))
        ' Three orders in total. Both of B001's orders count for VVIP, high priority and
        ' emergency: its patient is VV, its priority is H and its er flag is Y.
        Assert.Equal("3", _user.Control("divtotReq"))
        Assert.Equal("2", _user.Control("divVvipReq"))
        Assert.Equal("1", _user.Control("div1"))
        Assert.Equal("2", _user.Control("divHpReq"))
        Assert.Equal("2", _user.Control("SpnEmerg"))
        Assert.Equal("Y", _user.Control("hdnSysatroPacs"))
        ' Categories follow the "0" placeholder option in description order.
        Assert.Matches("value=""0"">--Category--</option>\s*<option value=""C2"">CT</option>\s*<option value=""C1"">X-Ray</option>\s*</select>", _user.Html)
        ' Every group U1 may see is listed as checked.
        Assert.Contains("<li data-Nscode=G2><a href='#'  class='Active' ><input type='checkbox'  checked='checked'", _user.Html)
        Assert.Contains("<li data-Nscode=G1><a href='#'  class='Active' ><input type='checkbox'  checked='checked'", _user.Html)
        ' Order acceptance is off: the order-number column is hidden.
        Assert.Contains("$('.OrdrActnce').css('display','none');", _user.Html)
        Assert.Contains("placeholder=""Bill# Wise [Alt+1]""", _user.Html)
    End Sub

    <Fact>
    Public Sub TheSearchModeComesFromSearchSelectionWithBillWiseForAnythingElse()
        _user.Open("Module=RAD&SearchSelection=PW")
        Assert.Contains("<option selected=""selected"" value=""PW"">", _user.Html)
        Assert.Contains("placeholder=""Patient ID Wise [Alt+2]""", _user.Html)
        ' A SearchSelection other than PW still loads with status 200 and falls back to bill-wise
        ' search.
        Assert.Equal(200, _user.Open("Module=RAD&SearchSelection=W"))
        Assert.Contains("placeholder=""Bill# Wise [Alt+1]""", _user.Html)
    End Sub

    <Fact>
    Public Sub ASignedOutBrowserIsSentToSignInAndBack()
        Dim visitor As New Browser
        ' Location is compared without regard to case because the page's URL encoding and
        ' EscapeDataString may write hex escapes in different case.
        Assert.Equal(302, visitor.Open())
        Assert.Equal("/SignIn.axd?ReturnUrl=" & Uri.EscapeDataString(Browser.PagePath & "?Module=RAD"), visitor.Location, ignoreCase:=True)
        ' The page method also redirects a browser that isn't signed in.
        visitor.ResultLock("P1", "1", "1", "N")
        Assert.Equal(302, visitor.Status)
        Assert.StartsWith("/SignIn.axd?ReturnUrl=", visitor.Location)
        ' The ReturnUrl is followed because it is a path on this site, starting with a single
        ' slash.
        visitor.Send("/SignIn.axd", "UserCode=U2&HoCode=H1&ReturnUrl=" & Uri.EscapeDataString(Browser.PagePath & "?Module=RAD"))
        Assert.Equal(Browser.PagePath & "?Module=RAD", visitor.Location)
        Assert.Equal(200, visitor.Open())
        ' U2 sees group G1 only.
        Assert.Equal("W001,W003", visitor.Orders())
    End Sub

    <Fact>
    Public Sub ShowFiltersTheRowsAndCounts()
        ' Show posts the fields of the page already loaded, so the page is opened first.
        _user.Open()
        ' The OP summary leaves B001's two orders. divtotReq stays 3, so the counts ignore the
        ' summary filter.
        _user.Show(New Dictionary(Of String, String) From {{"Summery", "radOp"}})
        Assert.Equal("W001,W002", _user.Orders())
        Assert.Equal("0", _user.Control("SpnIp"))
        Assert.Equal("3", _user.Control("divtotReq"))
        Assert.Contains("$('.OPSUB').addClass('SummaryActive');", _user.Html)
        _user.Show(New Dictionary(Of String, String) From {{"Summery", "radTotal"}, {"cmbOPIP", "IP"}})
        Assert.Equal("W003", _user.Orders())
        ' "smith" matches the patient name regardless of case.
        _user.Show(New Dictionary(Of String, String) From {{"cmbOPIP", "AL"}, {"txtPatName", "smith"}})
        Assert.Equal("W001,W002", _user.Orders())
        _user.Show(New Dictionary(Of String, String) From {{"txtPatName", ""}, {"cmbWiseSelection", "WW"}, {"txtID", "003"}})
        Assert.Equal("W003", _user.Orders())
        ' Filtering to group G2 leaves W002, and unlike the summary filter it changes the counts
        ' too.
        _user.Show(New Dictionary(Of String, String) From {{"txtID", ""}, {"hdnNSCode", "G2"}})
        Assert.Equal("W002", _user.Orders())
        Assert.Equal("1", _user.Control("divtotReq"))
        ' Both dates ten days back select B004's 23:30 bill.
        _user.Show(New Dictionary(Of String, String) From {{"hdnNSCode", ""}, {"txtFdate", DaysAgo(10)}, {"txtTdate", DaysAgo(10)}})
        Assert.Equal("W005", _user.Orders())
    End Sub

    <Fact>
    Public Sub ABadDateRangeShowsTheError()
        _user.Open()
        ' A From date after the To date gives the error script, and so does a date that doesn't
        ' exist.
        _user.Show(New Dictionary(Of String, String) From {{"txtFdate", DaysAgo(0)}, {"txtTdate", DaysAgo(1)}})
        Assert.Contains("ShowError('Error','Error on loading results ');", _user.Html)
        _user.Show(New Dictionary(Of String, String) From {{"txtFdate", "31/02/2026"}})
        Assert.Contains("ShowError('Error','Error on loading results ');", _user.Html)
    End Sub

    <Fact>
    Public Sub AResultIsLockedForOneUserUntilReleased()
        Dim other As New Browser
        other.SignIn("U2", "H1")
        ' "T" means U1 now holds the lock.
        Assert.Equal("T", _user.ResultLock("P1", "1", "1", "N"))
        ' Another user gets the holder's name, then "@@", then the holder's machine.
        Assert.StartsWith("Asha Nair@@", other.ResultLock("P1", "1", "1", "N"))
        _user.Open()
        Assert.Contains("title='Report is in progress by Asha Nair'", _user.Html)
        ' U2 can release U1's lock and then take the lock itself.
        Assert.Equal("T", other.ResultLock("P1", "1", "1", "Y"))
        Assert.Equal("T", other.ResultLock("P1", "1", "1", "N"))
        ' A bill serial that is not a number gets "F".
        Assert.Equal("F", _user.ResultLock("P1", "x", "1", "N"))
    End Sub

    <Fact>
    Public Sub AVerifiedResultAnswersVOrMOrItsHolder()
        ' P2's result is verified by U2.
        TestData.Execute("INSERT INTO result_verified VALUES ('P2', 1, 2, 'U2')")
        Dim verifier As New Browser
        verifier.SignIn("U2", "H1")
        ' Other users get "V" for a verified result, and its verifier gets "M".
        Assert.Equal("V", _user.ResultLock("P2", "1", "2", "N"))
        Assert.Equal("M", verifier.ResultLock("P2", "1", "2", "N"))
        TestData.Execute("INSERT INTO result_lock VALUES ('P2', 1, 2, 'U1', 'ward-pc')")
        ' Once the result is locked, even the verifier gets the holder's name and machine.
        Assert.Equal("Asha Nair@@ward-pc", verifier.ResultLock("P2", "1", "2", "N"))
    End Sub

End Class
