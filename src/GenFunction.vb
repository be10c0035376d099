Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.Configuration

''' <summary>The page helpers: the session check, startup scripts and the log file.</summary>
Public Class GenFunction

    ''' <summary>Sends a browser with no signed-in user to the sign-in page, with the address to come back to.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If IsNothing(context.Session("UserCode")) Then
            context.Response.Redirect("~/SignIn.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>Runs the script in the browser once the response is shown, after a full or an async postback
    ''' alike, in a script block of its own (CDATA, which an async postback reads as XML). The flag is the
    ''' callers' own: both values run the script.</summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal callerFlag As Boolean)
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), "<script type=""text/javascript"">//<![CDATA[" & vbLf & script & vbLf & "//]]></script>", False)
    End Sub

    ''' <summary>Appends the time, the message, the exception and the two strings to the log file.</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail1 As String, ByVal detail2 As String)
        Dim logFile As String = If(WebConfigurationManager.AppSettings("LogFile"), "~/App_Data/App.log")
        File.AppendAllText(HttpContext.Current.Server.MapPath(logFile), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & detail1 & " " & detail2 & Environment.NewLine & ex.ToString() & Environment.NewLine)
    End Sub

End Class
