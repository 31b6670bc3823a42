' Tests the data layer's grid-setting storage and its CSV writer. A one-time setup builds a fresh
' SQLite database in a temp folder from the site's schema.sql and sets the app domain's
' DataDirectory value to that folder before any test runs. The grid test saves settings through
' one RadGrid and loads them into another. The CSV test writes a two-row table to a StringWriter
' and compares the exact text.
Imports System.IO
Imports Mono.Data.Sqlite
Imports Telerik.Web.UI

''' <summary>The data layer's rules that the page's jobs rest on, on a database of their own.</summary>
<TestFixture>
Public Class DataLayerTests

    <OneTimeSetUp>
    Public Sub CreateDatabase()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "security-tests")
        Directory.CreateDirectory(folder)
        Dim database As String = Path.Combine(folder, "security.db")
        ' File.Delete does not throw when the file is missing, so both a first run and a rerun
        ' start from a new file.
        File.Delete(database)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        ' The whole schema script is sent as the text of a single command.
        Using connection As New SqliteConnection("Data Source=" & database), command As New SqliteCommand(File.ReadAllText(Browser.SiteFile("schema.sql")), connection)
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    <Test>
    Public Sub GridSettingsLoadAsSavedPerGridAndResolution()
        ' Settings are saved only for resolution "1920".
        Passwordstate.GridSetting.SaveGridSettings("BulkResets", "1920", New RadGrid With {.AllowPaging = False, .PageSize = 50}, "0")
        Dim grid As New RadGrid With {.AllowPaging = True, .PageSize = 10}
        ' No row exists for "1280", so the grid keeps paging on with its own page size of 10.
        Passwordstate.GridSetting.LoadGridSettings("BulkResets", "1280", grid)
        Assert.That(grid.AllowPaging And grid.PageSize = 10, [Is].True)
        ' The same grid name at "1920" turns paging off and sets the saved page size of 50.
        Passwordstate.GridSetting.LoadGridSettings("BulkResets", "1920", grid)
        Assert.That(Not grid.AllowPaging And grid.PageSize = 50, [Is].True)
    End Sub

    <Test>
    Public Sub CSVQuotesFieldsWithCommasQuotesAndLineBreaks()
        Dim table As New DataTable()
        table.Columns.Add("Title, short")
        table.Columns.Add("Updated", GetType(DateTime))
        table.Rows.Add("say ""hi""", New DateTime(2027, 2, 3, 16, 5, 0))
        table.Rows.Add("two" & vbLf & "lines", DBNull.Value)
        Dim writer As New StringWriter()
        ' Only the table, the date format and the writer vary here. The expected text shows that a
        ' field is quoted when it holds a comma, a quote (doubled) or a line feed. Dates use the
        ' given format, DBNull becomes an empty field, and each row ends in Environment.NewLine.
        Passwordstate.Common.CreateCSVfile(False, table, "yyyy-MM-dd HH:mm", "", "", "", "", "", "", "", "", "", "", writer, False, {""})
        Assert.That(writer.ToString(), [Is].EqualTo("""Title, short"",Updated" & Environment.NewLine & """say """"hi"""""",2027-02-03 16:05" & Environment.NewLine & """two" & vbLf & "lines""," & Environment.NewLine))
    End Sub

End Class
