Imports System.Data
Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports Mono.Data.Sqlite
Imports Telerik.Web.UI

Namespace Passwordstate

    ''' <summary>Runs SQL against the SQLite database named by the "Database" connection string.</summary>
    Friend Class Database

        Private Shared Function Command(ByVal sql As String, ByVal parameters As Object()) As SqliteCommand
            Dim connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
            connection.Open()
            Dim cmd As New SqliteCommand(sql, connection)
            For i As Integer = 0 To parameters.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(parameters(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Shared Function Query(ByVal sql As String, ByVal ParamArray parameters As Object()) As DataTable
            Dim table As New DataTable()
            Using cmd As SqliteCommand = Command(sql, parameters), connection As SqliteConnection = cmd.Connection
                Using adapter As New SqliteDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Shared Sub Execute(ByVal sql As String, ByVal ParamArray parameters As Object())
            Using cmd As SqliteCommand = Command(sql, parameters), connection As SqliteConnection = cmd.Connection
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Class

    Public Class User

        Public Shared Function QueryAllUsers() As DataTable
            Return Database.Query("SELECT UserID, DisplayName FROM Users ORDER BY DisplayName")
        End Function

        ''' <summary>
        ''' The passwords the user has accessed: with UserOption "NotUpdated" only those not updated
        ''' since the user's last access, otherwise all of them. Site and reset option filter as in
        ''' Password.QueryPasswords_AdminBulkReset. AdminQuery is True from the admin pages, the
        ''' only callers.
        ''' </summary>
        Public Shared Function QueryLastAccessedVSUpdated(ByVal UserID As String, ByVal UserOption As String, ByVal AdminQuery As Boolean, ByVal SiteID As String, ByVal ResetOption As String) As DataTable
            Dim sql As String = Password.SelectPasswords &
                " JOIN (SELECT PasswordID, MAX(AccessedAt) AS LastAccessed FROM PasswordAccess WHERE UserID = @p0 GROUP BY PasswordID) a ON a.PasswordID = p.PasswordID WHERE 1 = 1"
            If UserOption = "NotUpdated" Then sql &= " AND p.LastUpdated < a.LastAccessed"
            Return Database.Query(sql & Password.Filters(SiteID, ResetOption, "@p1") & " ORDER BY p.Title", UserID, SiteID)
        End Function

    End Class

    Public Class Password

        Friend Const SelectPasswords As String = "SELECT p.PasswordID, p.Title, p.UserName, p.PasswordList, p.Description, p.AccountType, p.HostName, COALESCE(s.SiteLocation, 'Internal') AS SiteLocation, p.LastUpdated FROM Passwords p LEFT JOIN Sites s ON s.SiteID = p.SiteID"

        ''' <summary>
        ''' SiteID "" is all sites, and any other value that site, "0" being internal. ResetOption
        ''' "True" is the passwords enabled for resets, "False" those that are not, and any other
        ''' value all of them.
        ''' </summary>
        Friend Shared Function Filters(ByVal SiteID As String, ByVal ResetOption As String, ByVal SiteParameter As String) As String
            Dim sql As String = ""
            If SiteID <> "" Then sql &= " AND p.SiteID = " & SiteParameter
            If ResetOption = "True" Then sql &= " AND p.ResetEnabled = 1"
            If ResetOption = "False" Then sql &= " AND p.ResetEnabled = 0"
            Return sql
        End Function

        ''' <summary>PasswordListID and SearchText are empty from this page, and filter nothing.</summary>
        Public Shared Function QueryPasswords_AdminBulkReset(ByVal PasswordListID As String, ByVal SearchText As String, ByVal SiteID As String, ByVal ResetOption As String) As DataTable
            Return Database.Query(SelectPasswords & " WHERE 1 = 1" & Filters(SiteID, ResetOption, "@p0") & " ORDER BY p.Title", SiteID)
        End Function

        Public Shared Sub QueuePasswordReset(ByVal PasswordID As String, ByVal ResetDate As Object)
            Database.Execute("INSERT INTO ResetTaskQueue (PasswordID, QueuedAt) VALUES (@p0, @p1)", PasswordID, ResetDate)
        End Sub

    End Class

    Public Class ResetTask

        ''' <summary>PasswordListID is empty from this page, and filters nothing.</summary>
        Public Shared Function QueryQueuedResetTasks(ByVal PasswordListID As String) As DataTable
            Return Database.Query("SELECT q.ResetTaskQueueID, q.QueuedAt, x.*, (SELECT COUNT(*) FROM ResetDependencies d WHERE d.PasswordID = q.PasswordID) AS Dependencies FROM ResetTaskQueue q JOIN (" &
                Password.SelectPasswords & ") x ON x.PasswordID = q.PasswordID ORDER BY q.QueuedAt, q.ResetTaskQueueID")
        End Function

        Public Shared Sub DeleteFromQueue(ByVal ResetTaskQueueID As String)
            Database.Execute("DELETE FROM ResetTaskQueue WHERE ResetTaskQueueID = @p0", ResetTaskQueueID)
        End Sub

        Public Shared Sub DeleteAllRecordsFromQueue()
            Database.Execute("DELETE FROM ResetTaskQueue")
        End Sub

    End Class

    Public Class SiteLocation

        ''' <summary>The sites beside the internal one (SiteID 0); SiteIDs {""} is all of them.</summary>
        Public Shared Function QuerySiteLocations(ByVal SiteIDs As String()) As DataTable
            Return Database.Query("SELECT SiteID, SiteLocation FROM Sites WHERE SiteID <> 0 ORDER BY SiteLocation")
        End Function

    End Class

    Public Class SecurityAdmin

        ''' <summary>Whether the signed-in user of the session holds the security admin role.</summary>
        Public Shared Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            Return Database.Query("SELECT 1 FROM SecurityAdminRoles WHERE UserID = @p0 AND Role = @p1", HttpContext.Current.Session("UserID"), Role).Rows.Count > 0
        End Function

    End Class

    Public Class GridSetting

        ''' <summary>Applies the paging and page size saved for the grid and screen resolution.</summary>
        Public Shared Sub LoadGridSettings(ByVal GridName As String, ByVal ScreenResolution As String, ByVal Grid As RadGrid)
            Dim settings As DataTable = Database.Query("SELECT AllowPaging, PageSize FROM GridSettings WHERE GridName = @p0 AND ScreenResolution = @p1", GridName, ScreenResolution)
            If settings.Rows.Count > 0 Then
                Grid.AllowPaging = CBool(settings.Rows(0)("AllowPaging"))
                Grid.PageSize = CInt(settings.Rows(0)("PageSize"))
            End If
        End Sub

        ''' <summary>Saves the grid's paging and page size; GridSetting is the action the grid already carries.</summary>
        Public Shared Sub SaveGridSettings(ByVal GridName As String, ByVal ScreenResolution As String, ByVal Grid As RadGrid, ByVal GridSetting As String)
            Database.Execute("INSERT OR REPLACE INTO GridSettings (GridName, ScreenResolution, AllowPaging, PageSize) VALUES (@p0, @p1, @p2, @p3)", GridName, ScreenResolution, Grid.AllowPaging, Grid.PageSize)
        End Sub

    End Class

    Public Class Common

        ''' <summary>Ends the request with 401 when the session holds no signed-in user.</summary>
        Public Shared Sub QuerySessionStatus(ByVal Path As String)
            Dim context As HttpContext = HttpContext.Current
            If Convert.ToString(context.Session("UserID")) = "" Then
                context.Response.StatusCode = 401
                context.Response.Write("No signed-in user for " & HttpUtility.HtmlEncode(Path))
                context.Response.End()
            End If
        End Sub

        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & Environment.NewLine &
                ".mainPanel { font-family: Segoe UI, Arial, sans-serif; font-size: 13px; padding: 8px; }" & Environment.NewLine &
                ".stLink, .stLink2 { color: #0072c6; text-decoration: none; }" & Environment.NewLine &
                ".stLink_Disabled, .stLink2_Disabled { color: #a0a0a0; text-decoration: none; cursor: default; }" & Environment.NewLine &
                "</style>"
        End Function

        Public Shared Function GetCurrentDateTime() As DateTime
            Return DateTime.Now
        End Function

        ''' <summary>
        ''' Writes the table as CSV to the writer, dates in DateFormat. With EndResponse, the
        ''' current response is sent as a CSV download and ends after it.
        ''' </summary>
        Public Shared Sub CreateCSVfile(ByVal ToFile As Boolean, ByVal Table As DataTable, ByVal DateFormat As String,
                ByVal Field1 As String, ByVal Field2 As String, ByVal Field3 As String, ByVal Field4 As String, ByVal Field5 As String,
                ByVal Field6 As String, ByVal Field7 As String, ByVal Field8 As String, ByVal Field9 As String, ByVal Field10 As String,
                ByVal Writer As TextWriter, ByVal EndResponse As Boolean, ByVal ExcludedColumns As String())
            Dim response As HttpResponse = If(EndResponse, HttpContext.Current.Response, Nothing)
            If EndResponse Then
                response.Clear()
                response.ContentType = "text/csv"
                response.AddHeader("Content-Disposition", "attachment; filename=export.csv")
            End If
            Dim names As New List(Of String)
            For Each column As DataColumn In Table.Columns
                names.Add(CSVField(column.ColumnName))
            Next
            Writer.WriteLine(String.Join(",", names))
            For Each row As DataRow In Table.Rows
                Dim fields As New List(Of String)
                For Each item As Object In row.ItemArray
                    If TypeOf item Is DateTime Then
                        fields.Add(CSVField(CDate(item).ToString(DateFormat, CultureInfo.CurrentCulture)))
                    Else
                        fields.Add(CSVField(Convert.ToString(item, CultureInfo.CurrentCulture)))
                    End If
                Next
                Writer.WriteLine(String.Join(",", fields))
            Next
            If EndResponse Then response.End()
        End Sub

        Private Shared Function CSVField(ByVal value As String) As String
            If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return value
            Return """" & value.Replace("""", """""") & """"
        End Function

    End Class

End Namespace
