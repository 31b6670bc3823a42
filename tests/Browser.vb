' Drives the page over HTTP for the tests. Open fetches the page, and PostBack rebuilds the form
' from the last page HTML, so PostBack needs an earlier Open or a post that returned a page. Send
' records every response in Response but replaces Html only when the body holds view state, so a
' CSV or redirect body does not overwrite the form that later posts reuse. Query and SiteFile let
' tests read and change the site's SQLite database and files directly.
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>One session on the site that start.sh serves: opens the page and posts its form back.</summary>
Public Class Browser

    Public Const PageUrl As String = "http://127.0.0.1:8080/admin/passwords/bulkpasswordresets.aspx"

    ''' <summary>
    ''' Redirects are not followed, so tests can read a redirect's Location header. The cookie
    ''' container keeps one session across all requests of an instance.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()})
    ''' <summary>
    ''' The last response received, from whichever request made it.
    ''' </summary>
    Public Response As HttpResponseMessage
    ''' <summary>
    ''' The last body that carried __VIEWSTATE; PostBack scrapes its fields from here.
    ''' </summary>
    Public Html As String

    Public Function Open() As String
        ' Result blocks until the request completes, and a failed request surfaces as an
        ' AggregateException.
        Return Send(_client.GetAsync(PageUrl).Result)
    End Function

    ''' <summary>Posts the form as the browser would, with the given fields changed.</summary>
    Public Function PostBack(ByVal target As String, ByVal ParamArray changes As String()) As String
        Dim form As New Dictionary(Of String, String)
        ' Later inputs with the same name overwrite earlier ones in the dictionary.
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = Attribute(input.Value, "type")
            If name = "" OrElse input.Value.Contains("disabled=") Then Continue For
            ' Unchecked radios and checkboxes are left out, as a browser would, so a radio group
            ' posts only its checked button's value.
            If (type = "radio" OrElse type = "checkbox") AndAlso Not input.Value.Contains("checked=") Then Continue For
            form(name) = Attribute(input.Value, "value")
        Next
        ' The lazy (.|\n)*? spans line breaks but stops at the first </select>. When no option is
        ' marked selected, an empty value is posted.
        For Each selectList As Match In Regex.Matches(Html, "<select [^>]*>(.|\n)*?</select>")
            If selectList.Value.Contains("disabled=") Then Continue For
            form(Attribute(selectList.Value, "name")) = Attribute(Regex.Match(selectList.Value, "<option [^>]*selected[^>]*>").Value, "value")
        Next
        ' ASP.NET treats the control named here as the one that raised the postback.
        form("__EVENTTARGET") = target
        ' Changes are read as name/value pairs: ("Sites", "1") sets form("Sites") to "1",
        ' overriding the scraped value. An odd count throws on the last name.
        For i As Integer = 0 To changes.Length - 1 Step 2
            form(changes(i)) = changes(i + 1)
        Next
        Return Send(_client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result)
    End Function

    Private Function Send(ByVal message As HttpResponseMessage) As String
        Response = message
        Dim body As String = message.Content.ReadAsStringAsync().Result
        If body.Contains("__VIEWSTATE") Then Html = body
        Return body
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        ' Only a double-quoted attribute preceded by a space matches, and a missing one gives "".
        ' The value is HTML-decoded, so value="a&amp;b" yields "a&b".
        Return WebUtility.HtmlDecode(Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value)
    End Function

    ''' <summary>Runs SQL on the site's database.</summary>
    Public Shared Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable()
        ' The adapter also runs DELETE and INSERT statements, which leave the returned table
        ' empty.
        Using adapter As New SqliteDataAdapter(sql, "Data Source=" & SiteFile("App_Data/security.db"))
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>The path of a file in the site's web root, src/.</summary>
    Public Shared Function SiteFile(ByVal name As String) As String
        ' The path goes four folders up from the test output directory and then into src.
        Return IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../src", name)
    End Function

End Class
