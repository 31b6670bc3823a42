' Runs the page end to end through Browser against the site's own database. Each test starts from
' an empty ResetTaskQueue and a freshly opened session, posts a button with some fields changed,
' and checks the returned HTML, the response headers or the table rows. Expected counts, such as
' three records overall and two for site 1, depend on the rows already in that database. Tests
' that change shared state, either web.config or SecurityAdminRoles, restore it in Finally so
' later tests meet the site as before.
Imports System.Text.RegularExpressions

''' <summary>The page's jobs, through the site as start.sh serves it.</summary>
<TestFixture>
Public Class PageTests

    Private _browser As Browser

    <SetUp>
    Public Sub OpenPage()
        ' The queue is cleared before Open, so the page loads with an empty queue and earlier
        ' tests' rows cannot change counts.
        Browser.Query("DELETE FROM ResetTaskQueue")
        _browser = New Browser()
        _browser.Open()
    End Sub

    Private Shared Function Count(ByVal sql As String) As Integer
        ' Reads the first column of the first row, which for a COUNT(*) query is the count.
        Return CInt(Browser.Query(sql).Rows(0)(0))
    End Function

    <Test>
    Public Sub OpenShowsSitesAndPasswordsEnabledForResets()
        Dim html As String = _browser.Html
        StringAssert.Contains("<option value="""" selected=""selected"">-- All Site Locations --</option><option value=""0"">Internal</option><option value=""1"">London</option><option value=""2"">Sydney</option>", html)
        StringAssert.Contains("Total Records: 3", html)
        StringAssert.Contains("class=""rgSelect"" value=""4""", html)
        StringAssert.DoesNotContain("Router", html)
        ' With no user entered, the UserOptions radios start disabled.
        StringAssert.Contains("UserOptions_0"" type=""radio"" name=""UserOptions"" disabled=""disabled""", html)
    End Sub

    <Test>
    Public Sub SearchFiltersBySite()
        Dim html As String = _browser.PostBack("SearchButton", "Sites", "1")
        StringAssert.Contains("Total Records: 2", html)
        StringAssert.DoesNotContain("Domain Admin", html)
    End Sub

    <Test>
    Public Sub UserEntrySearchesThatUsersPasswordsAndEnablesUserOptions()
        Dim html As String = _browser.PostBack("SearchButton", "UserAccounts", "bob")
        StringAssert.Contains("Total Records: 2", html)
        StringAssert.DoesNotContain("SQL Service", html)
        StringAssert.DoesNotContain("name=""UserOptions"" disabled=", html)
        ' Posting UserOptions "All" widens bob's search from two records to three.
        html = _browser.PostBack("SearchButton", "UserAccounts", "bob", "UserOptions", "All")
        StringAssert.Contains("Total Records: 3", html)
        ' Clearing the user entry disables the options again.
        html = _browser.PostBack("SearchButton", "UserAccounts", "")
        StringAssert.Contains("name=""UserOptions"" disabled=", html)
    End Sub

    <Test>
    Public Sub NowSetsThePickerToTheCurrentTime()
        Dim html As String = _browser.PostBack("NowButton", "RadDatePicker1", "1/1/2030 10:00 AM")
        ' Only the current date and the following space are compared, so the time posted in the
        ' picker is ignored.
        StringAssert.Contains("value=""" & Date.Now.ToString("M/d/yyyy "), html)
    End Sub

    <Test>
    Public Sub ExportSendsTheSearchAsCSV()
        Dim csv As String = _browser.PostBack("ExportButton", "Sites", "0")
        Assert.That(_browser.Response.Content.Headers.ContentType.MediaType, [Is].EqualTo("text/csv"))
        ' Splitting on CRLF or LF and dropping empty entries leaves the header plus the one row
        ' for site 0.
        Assert.That(csv.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length, [Is].EqualTo(2))
        StringAssert.StartsWith("PasswordID,Title,", csv)
        StringAssert.Contains("1,Domain Admin,administrator,Infrastructure,Domain administrator,Windows,dc01,Internal,1/10/2026 9:00 AM", csv)
    End Sub

    <Test>
    Public Sub AddSelectedQueuesTheChosenIDsAtThePickerDate()
        StringAssert.Contains("You must first chose one or more Password Records", _browser.PostBack("AddSelectedRecordsButton", "SelectedIDs", ""))
        ' The ID list keeps its trailing comma, as the page script would post it.
        Dim html As String = _browser.PostBack("AddSelectedRecordsButton", "SelectedIDs", "1,4,", "RadDatePicker1", "2/3/2027 4:05 PM")
        ' The picker's afternoon time must be stored in 24-hour form with seconds to match.
        Assert.That(Count("SELECT COUNT(*) FROM ResetTaskQueue WHERE PasswordID IN (1, 4) AND QueuedAt = '2027-02-03 16:05:00'"), [Is].EqualTo(2))
        StringAssert.Contains("2/3/2027 4:05:00 PM", html)
    End Sub

    <Test>
    Public Sub AddAllQueuesEverySearchResult()
        _browser.PostBack("AddAllRecordsButton", "Sites", "1")
        ' Site 1 holds records 2 and 4, and each is queued exactly once.
        Assert.That(Browser.Query("SELECT PasswordID FROM ResetTaskQueue ORDER BY PasswordID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))), [Is].EqualTo({2, 4}))
    End Sub

    <Test>
    Public Sub RefreshShowsNewlyQueuedResetsWithDependencies()
        Browser.Query("INSERT INTO ResetTaskQueue (PasswordID, QueuedAt) VALUES (2, '2027-01-01 00:00:00')")
        Dim html As String = _browser.PostBack("RefreshQueuedResetsButton")
        StringAssert.Contains("1/1/2027 12:00:00 AM", html)
        StringAssert.IsMatch("<td align=""center"" style=""width:80px;"">1</td>", html)
    End Sub

    <Test>
    Public Sub DeleteFromQueueDeletesThatRowOnly()
        Browser.Query("INSERT INTO ResetTaskQueue (PasswordID, QueuedAt) VALUES (1, '2027-01-01 00:00:00'), (4, '2027-01-02 00:00:00')")
        _browser.PostBack("RefreshQueuedResetsButton")
        ' Takes the first queue row's menu target from the page script; the dollar signs are
        ' escaped for the regex, and group 1 excludes the argument.
        Dim target As String = Regex.Match(_browser.Html, "__doPostBack\('(RadGrid2\$Row0\$RadMenu1)','0'\)").Groups(1).Value
        ' The same "0" is posted as the event argument. Only record 4 should remain afterwards.
        _browser.PostBack(target, "__EVENTARGUMENT", "0")
        Assert.That(Browser.Query("SELECT PasswordID FROM ResetTaskQueue").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))), [Is].EqualTo({4}))
    End Sub

    <Test>
    Public Sub DeleteAllEmptiesTheQueue()
        Browser.Query("INSERT INTO ResetTaskQueue (PasswordID, QueuedAt) VALUES (1, '2027-01-01 00:00:00')")
        StringAssert.Contains("QueueEmptied();", _browser.PostBack("DeleteQueuedRecordsButton"))
        Assert.That(Count("SELECT COUNT(*) FROM ResetTaskQueue"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub GridLayoutActionsSavePagingAndResetTheBox()
        ' The combo box is both the event target and the changed field. Choosing "20" saves grid 1
        ' with paging on and a page size of 20, then resets the box to its prompt.
        Dim html As String = _browser.PostBack("GridActionsComboBox1", "GridActionsComboBox1", "20")
        StringAssert.Contains("displayPopupMessage('Grid Settings Successfully Saved.');", html)
        StringAssert.Contains("<option value=""Grid Layout Actions..."" selected=""selected"">", html)
        _browser.PostBack("GridActionsComboBox2", "GridActionsComboBox2", "0")
        Dim settings As DataTable = Browser.Query("SELECT GridName, AllowPaging, PageSize FROM GridSettings ORDER BY GridName")
        ' AllowPaging is stored as 1 or 0, and each row is joined as name:paging:size for one
        ' comparison.
        Assert.That(settings.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)), [Is].EqualTo({"BulkResets:1:20", "BulkResetsQueue:0:10"}))
    End Sub

    <Test>
    Public Sub ResetOptionFalseShowsOthersAndDisablesAdding()
        Dim html As String = _browser.PostBack("SearchButton", "ResetOptions", "False")
        StringAssert.Contains("Router", html)
        StringAssert.Contains("id=""AddAllRecordsButton"" class=""aspNetDisabled stLink2_Disabled""", html)
        StringAssert.DoesNotContain("class=""rgSelect""", html)
    End Sub

    <Test>
    Public Sub PassiveNodeDisablesQueueDeletingAndGridActions()
        Dim config As String = Browser.SiteFile("web.config")
        Dim original As String = IO.File.ReadAllText(config)
        Try
            ' Only the exact attribute text is replaced; if web.config spells it differently,
            ' nothing changes and OpenWhen eventually fails.
            IO.File.WriteAllText(config, original.Replace("""PassiveNode"" value=""false""", """PassiveNode"" value=""true"""))
            ' Changing web.config restarts the site, so the page is polled in new sessions rather
            ' than through _browser.
            Dim html As String = OpenWhen("id=""DeleteQueuedRecordsButton"" class=""aspNetDisabled stLink_Disabled"" OnClick=""return false;""")
            StringAssert.Contains("<select disabled=""disabled"" id=""GridActionsComboBox1""", html)
        Finally
            IO.File.WriteAllText(config, original)
            ' Waits for the normal button class, so the next test meets a restarted site in its
            ' usual mode.
            OpenWhen("DeleteQueuedRecordsButton"" class=""stLink""")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the page in new sessions until it holds the text, as the site restarts on a changed
    ''' web.config; a request the restart breaks off counts as one more try.
    ''' </summary>
    Private Shared Function OpenWhen(ByVal text As String) As String
        ' Up to 30 tries, one second apart.
        For attempt As Integer = 1 To 30
            Dim html As String = ""
            Try
                html = New Browser().Open()
            Catch restarting As AggregateException
            End Try
            ' A request broken off by the restart leaves html empty and counts as a failed try.
            If html.Contains(text) Then Return html
            Threading.Thread.Sleep(1000)
        Next
        Assert.Fail("The page never showed " & text)
        ' Never reached, because Assert.Fail throws; the line only gives the function a return
        ' value.
        Return Nothing
    End Function

    <Test>
    Public Sub NonAdminIsRedirected()
        Browser.Query("INSERT INTO ResetTaskQueue (PasswordID, QueuedAt) VALUES (1, '2027-01-01 00:00:00')")
        ' With every admin role removed, both the new session and the already open _browser lose
        ' access.
        Browser.Query("DELETE FROM SecurityAdminRoles")
        Try
            Dim browser As New Browser()
            browser.Open()
            ' The Location header is readable because the client does not follow redirects.
            Assert.That(browser.Response.Headers.Location.ToString(), [Is].EqualTo("/error/nonsecurityadmin.aspx"))
            ' A post from the session opened before the change must also be refused, leaving the
            ' queued row in place.
            _browser.PostBack("DeleteQueuedRecordsButton")
            Assert.That(Count("SELECT COUNT(*) FROM ResetTaskQueue"), [Is].EqualTo(1))
            Assert.That(_browser.Response.Headers.Location.ToString(), [Is].EqualTo("/error/nonsecurityadmin.aspx"))
        Finally
            ' Puts back the role row the other tests need.
            Browser.Query("INSERT INTO SecurityAdminRoles VALUES ('admin', 'PS Password Lists')")
        End Try
    End Sub

End Class
