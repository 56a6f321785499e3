' Stand-in for the hospital system's sign-in, which is not part of this project (see README).
Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' Asks for a user code and a hospital code, keeps them in the session as UserCode and HoCode,
''' and sends the browser back to the page in ReturnUrl. It checks no password. web.config maps
''' it to the SignInPage setting's path.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        If context.Request.HttpMethod = "POST" AndAlso context.Request.Form("UserCode") <> "" Then
            context.Session.Clear()
            context.Session("UserCode") = context.Request.Form("UserCode")
            context.Session("HoCode") = context.Request.Form("HoCode")
            ' Only a path on this site is followed.
            context.Response.Redirect(If(returnUrl.StartsWith("/") AndAlso Not returnUrl.StartsWith("//"), returnUrl, "~/Radiology/RadiologyResultEntry.aspx"))
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method='post'>" &
                               "<input type='hidden' name='ReturnUrl' value='" & HttpUtility.HtmlAttributeEncode(returnUrl) & "'/>" &
                               "<label>User code <input name='UserCode'/></label> <label>Hospital code <input name='HoCode'/></label> " &
                               "<input type='submit' value='Sign in'/></form></body></html>")
    End Sub

End Class
