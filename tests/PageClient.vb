' Opens the appointment page on the started site and posts its form as the browser does:
' partial postbacks of UpdatePanel1 through the ScriptManager, or full ones.
Public Class PageClient
    ''' <summary>
    ''' The site address comes from SITE_URL when it is set, otherwise from the local default, with
    ''' the page path appended.
    ''' </summary>
    Public Shared ReadOnly Address As String =
        If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080") & "/FrontDesk/PatientAppointment.aspx"
    ''' <summary>
    ''' One cookie container serves every request of a client, so cookies set when the page is
    ''' opened are sent with each later post.
    ''' </summary>
    Private ReadOnly _cookies As New CookieContainer
    ''' <summary>
    ''' Holds the page's hidden __ fields: filled by Open and refreshed from the hiddenField parts
    ''' of each partial response, so every post carries the state the server last sent.
    ''' </summary>
    Private ReadOnly _hidden As New Dictionary(Of String, String)
    ''' <summary>
    ''' Overwritten by each request; the export test reads it after a full postback.
    ''' </summary>
    Public Property ResponseHeaders As WebHeaderCollection

    ''' <summary>
    ''' Open sends a GET and must come before Post, because Post copies the hidden fields gathered
    ''' here.
    ''' </summary>
    Public Function Open() As String
        Dim html As String = Send(Nothing, False)
        ' The pattern needs the attributes in the order type, name, id, value. Values are
        ' HTML-decoded because Post sends them raw and escapes them itself.
        For Each m As Match In Regex.Matches(html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            _hidden(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return html
    End Function

    ' Posts the form's fields with target as the control that posted back; a partial postback
    ' answers with the delta's parts (type, id, content), a full one with one part: the body.
    Public Function Post(target As String, fields As IDictionary(Of String, String), Optional argument As String = "",
                         Optional partialPostback As Boolean = True) As List(Of String())
        ' The hidden fields are copied first and the caller's fields written over them, so a
        ' caller can override any of them.
        Dim form As New Dictionary(Of String, String)(_hidden)
        For Each field In fields : form(field.Key) = field.Value : Next
        ' The search button is a submit button: a browser posts it by its name with its caption as
        ' value. Other targets go through __EVENTTARGET and __EVENTARGUMENT, as __doPostBack sets
        ' them.
        If target = "btnAppoinmentSearch" Then
            form(target) = "Search[Alt+R]"
        Else
            form("__EVENTTARGET") = target
            form("__EVENTARGUMENT") = argument
        End If
        If partialPostback Then
            ' The ScriptManger1 field names the panel and the control that started the async
            ' postback; __ASYNCPOST marks the request as partial.
            form("ScriptManger1") = "UpdatePanel1|" & target
            form("__ASYNCPOST") = "true"
        End If
        ' Only values are URL-escaped, so field names must not need escaping.
        Dim body As String = Send(String.Join("&", form.Select(Function(f) f.Key & "=" & Uri.EscapeDataString(f.Value))), partialPostback)
        ' A full postback is returned as a single part whose third item is the whole body.
        If Not partialPostback Then Return New List(Of String()) From {New String() {"body", "", body}}
        Dim parts As New List(Of String())
        Dim pos As Integer = 0
        ' The delta is a run of "length|type|id|content|". For
        ' "5|updatePanel|UpdatePanel1|<div>|", bar1 follows the 5, the type is updatePanel, the id
        ' is UpdatePanel1, and the next five characters are the content.
        While pos < body.Length
            Dim bar1 As Integer = body.IndexOf("|"c, pos), bar2 As Integer = body.IndexOf("|"c, bar1 + 1), bar3 As Integer = body.IndexOf("|"c, bar2 + 1)
            ' The length counts characters of the content, which can itself hold bars, so the
            ' content is cut by length and not by searching for "|".
            Dim length As Integer = Integer.Parse(body.Substring(pos, bar1 - pos))
            Dim part = {body.Substring(bar1 + 1, bar2 - bar1 - 1), body.Substring(bar2 + 1, bar3 - bar2 - 1), body.Substring(bar3 + 1, length)}
            ' A hiddenField part replaces the stored value, for example new view state, for the
            ' next post.
            If part(0) = "hiddenField" Then _hidden(part(1)) = part(2)
            parts.Add(part)
            ' The extra 1 skips the bar that closes the content.
            pos = bar3 + 1 + length + 1
        End While
        Return parts
    End Function

    ' The scripts the page registered, in order, from a partial postback's parts.
    Public Shared Function Scripts(parts As List(Of String())) As String
        ' Every part whose type starts with "script" is kept, in the order the server sent them,
        ' joined by line feeds.
        Return String.Join(vbLf, parts.Where(Function(p) p(0).StartsWith("script")).Select(Function(p) p(2)))
    End Function

    ' The updated panel's markup.
    Public Shared Function Panel(parts As List(Of String())) As String
        ' Single throws unless the delta holds exactly one updatePanel part.
        Return parts.Single(Function(p) p(0) = "updatePanel")(2)
    End Function

    ' The grid's data rows, each as its cells' text.
    Public Shared Function Rows(html As String) As List(Of String())
        ' The grid is found by its id; the match is non-greedy and ends at the first closing table
        ' tag after it.
        Dim grid As Match = Regex.Match(html, "<table[^>]*id=""grdAppoinment"".*?</table>", RegexOptions.Singleline)
        ' Only rows whose tag opens with a style attribute count. Each cell's inner tags are
        ' stripped and the text trimmed.
        Return Regex.Matches(grid.Value, "<tr style.*?</tr>", RegexOptions.Singleline).Cast(Of Match).
            Select(Function(r) Regex.Matches(r.Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).
                Select(Function(c) Regex.Replace(c.Groups(1).Value, "<[^>]+>", "").Trim()).ToArray()).ToList()
    End Function

    ''' <summary>
    ''' With form Nothing this is a GET. Otherwise it is a form POST, and for partial postbacks the
    ''' X-MicrosoftAjax header asks the server for a delta instead of a full page.
    ''' </summary>
    Private Function Send(form As String, partialPostback As Boolean) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(Address), HttpWebRequest)
        request.CookieContainer = _cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            If partialPostback Then request.Headers.Add("X-MicrosoftAjax", "Delta=true")
            ' The form is sent as UTF-8 bytes, and the response is read back as UTF-8.
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(form)
            Using stream As Stream = request.GetRequestStream() : stream.Write(bytes, 0, bytes.Length) : End Using
        End If
        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            ' Headers are kept before the response is disposed, so callers can inspect them after
            ' Post returns.
            ResponseHeaders = response.Headers
            Using reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function
End Class
