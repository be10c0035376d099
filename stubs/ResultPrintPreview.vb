' Stand-in for the report module's ResultPrintPreview.aspx, mapped beside the entry page: shows the query
' string's Page and the rows that the entry page left in Session("PrintData"), as a table.
Imports System.Web
Imports System.Web.SessionState

Public Class ResultPrintPreview
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim rows As DataTable = TryCast(context.Session("PrintData"), DataTable)
        context.Response.ContentType = "text/html"
        context.Response.Write("<html><body><h1>" & HttpUtility.HtmlEncode(context.Request.QueryString("Page")) & " (stand-in)</h1><table border=""1""><tr>")
        If rows IsNot Nothing Then
            For Each column As DataColumn In rows.Columns
                context.Response.Write("<th>" & HttpUtility.HtmlEncode(column.ColumnName) & "</th>")
            Next
            For Each row As DataRow In rows.Rows
                context.Response.Write("</tr><tr>")
                For Each value As Object In row.ItemArray
                    context.Response.Write("<td>" & HttpUtility.HtmlEncode(value.ToString) & "</td>")
                Next
            Next
        End If
        context.Response.Write("</tr></table></body></html>")
    End Sub

End Class
