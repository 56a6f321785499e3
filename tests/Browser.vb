Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' One browser against the started site (RAD_WEB_PORT, 8080): its own cookies, no redirects
''' followed, and postbacks that carry the form's fields as a browser posts them.
''' </summary>
Public Class Browser

    ''' <summary>
    ''' The port comes from RAD_WEB_PORT, or is 8080 when that variable is unset, so the tests can
    ''' run against a site started on another port.
    ''' </summary>
    Public Shared ReadOnly Site As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("RAD_WEB_PORT"), "8080")
    Public Const PagePath As String = "/Radiology/RadiologyResultEntry.aspx"

    ''' <summary>
    ''' Every request from this instance uses this container, so the session cookie set by SignIn
    ''' goes with later requests. Two Browser instances are two separate sessions.
    ''' </summary>
    Private ReadOnly _cookies As New CookieContainer
    Public Property Html As String = ""
    Public Property Location As String
    Public Property Status As Integer

    ''' <summary>
    ''' A Nothing body sends a GET, and any other body is sent as a UTF-8 POST. Redirects are not
    ''' followed, so a 302 and its Location can be checked. An error status arrives as a
    ''' WebException carrying its response, and that response is read like any other. Html, Location
    ''' and Status are overwritten by each call.
    ''' </summary>
    Public Function Send(ByVal path As String, Optional ByVal body As String = Nothing, Optional ByVal contentType As String = "application/x-www-form-urlencoded") As Integer
        Dim request As HttpWebRequest = WebRequest.Create(Site & path)
        request.CookieContainer = _cookies
        request.AllowAutoRedirect = False
        If body IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = contentType
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
            request.GetRequestStream().Write(bytes, 0, bytes.Length)
        End If
        Dim response As HttpWebResponse
        Try
            response = request.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            response = ex.Response
        End Try
        Using response
            Html = New StreamReader(response.GetResponseStream()).ReadToEnd()
            Location = response.Headers("Location")
            Status = response.StatusCode
            Return Status
        End Using
    End Function

    ''' <summary>
    ''' The sign-in handler answers a valid post with a redirect, which is not followed; the session
    ''' cookie it sets stays in the container.
    ''' </summary>
    Public Sub SignIn(ByVal userCode As String, ByVal hoCode As String)
        Send("/SignIn.axd", "UserCode=" & userCode & "&HoCode=" & hoCode)
    End Sub

    ''' <summary>The page with the query values, signed in or not.</summary>
    Public Function Open(Optional ByVal query As String = "Module=RAD") As Integer
        ' Defaults to Module=RAD, the module the page tests use.
        Return Send(PagePath & "?" & query)
    End Function

    ''' <summary>Clicks Show with the page's fields, changed as given (names without their prefix).</summary>
    Public Sub Show(ByVal changes As Dictionary(Of String, String))
        ' Server controls inside the content placeholder post under this name prefix, so the keys
        ' of changes are given without it.
        Const prefix As String = "ctl00$ContentPlaceHolder1$"
        Dim fields As New Dictionary(Of String, String)
        ' Collects the fields a browser would submit: hidden inputs, text inputs and checked radio
        ' buttons. Unchecked radios and any checkboxes are left out. Inputs with no name are
        ' skipped, because Attribute returns Nothing for them.
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = Attribute(input.Value, "type")
            If name IsNot Nothing AndAlso (type = "hidden" OrElse type = "text" OrElse (type = "radio" AndAlso input.Value.Contains("checked"))) Then
                fields(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        ' A select posts its selected option's value. When no option is marked
        ' selected="selected", the match fails and the field is sent as "".
        For Each selectList As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected As Match = Regex.Match(selectList.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            fields(selectList.Groups(1).Value) = WebUtility.HtmlDecode(selected.Groups(1).Value)
        Next
        For Each change In changes
            fields(prefix & change.Key) = change.Value
        Next
        ' Sets __EVENTTARGET to the Show button's posted name, so the page treats the post as a
        ' click on that button.
        fields("__EVENTTARGET") = prefix & "btnshow"
        Send(PagePath & "?Module=RAD", String.Join("&", fields.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value))))
    End Sub

    ''' <summary>The web method's answer for one row's result.</summary>
    Public Function ResultLock(ByVal pdCode As String, ByVal bmcSlno As String, ByVal bmcCnt As String, ByVal cancelStatus As String) As String
        ' Posts the JSON body that the page method reads from paramData. The answer is unwrapped
        ' from {"d":"..."}; any other reply, such as a redirect, gives "".
        Send(PagePath & "/SaveUpdateResultLock", "{""paramData"":{""pdCode"":""" & pdCode & """,""bmcSlno"":""" & bmcSlno & """,""bmcCnt"":""" & bmcCnt & """,""CancelStatus"":""" & cancelStatus & """}}", "application/json; charset=utf-8")
        Return Regex.Match(Html, "\{""d"":""(.*)""\}").Groups(1).Value
    End Function

    ''' <summary>The text of the element with the server control's id, or an input's value.</summary>
    Public Function Control(ByVal id As String) As String
        ' Finds the first element whose id is the control's client id. For an input it returns the
        ' value attribute; for any other element it returns the text before the first child tag,
        ' trimmed. When nothing matches, it returns "".
        Dim element As Match = Regex.Match(Html, "<(\w+) [^>]*id=""ctl00_ContentPlaceHolder1_" & id & """[^>]*>([^<]*)")
        Return If(element.Groups(1).Value = "input", Attribute(element.Value, "value"), element.Groups(2).Value.Trim)
    End Function

    ''' <summary>The order numbers of the listed rows.</summary>
    Public Function Orders() As String
        ' Reads data-orderno from each row's button, then sorts and comma-joins the values, so the
        ' test results do not depend on the order of the rows. Returns "" when no row is listed.
        Return String.Join(",", Regex.Matches(Html, "<input type=""button"" data-pdcode='[^']*' data-bmno='[^']*'\s+data-bmcslno='[^']*' data-ptno='[^']*'\s+data-orderno='([^']*)'").Cast(Of Match).Select(Function(m) m.Groups(1).Value).OrderBy(Function(o) o))
    End Function

    ''' <summary>
    ''' Returns the HTML-decoded value of the first name="..." in the tag, or Nothing when the
    ''' attribute is absent.
    ''' </summary>
    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\b" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

End Class
