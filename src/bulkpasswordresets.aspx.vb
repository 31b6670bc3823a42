' Lets a password-list security admin find password records by site location and reset option,
' optionally narrowed to one user's access history, then show them in a grid, export them as CSV,
' or queue them for a password reset at a chosen date and time. Page_Load binds the user lookup on
' every request, checks the session and the admin role, and on first load only restores grid
' settings, fills the site list and sets the date picker. Search, export, "add all" and the first
' grid's data request all choose the same query: the bulk-reset query when no user entry is
' present, otherwise the user query for the first entry, each given the Sites and ResetOptions
' values. Queued tasks show in a second grid whose QueuedAt format is rebuilt from the session
' culture whenever it is refreshed. ResetOptions decides whether the selection column and the
' add-to-queue buttons are usable.
Imports System.Data
Imports System.Web.UI
Imports Telerik.Web.UI
Imports System.Globalization
Imports Passwordstate

Partial Public Class admin_passwords_bulkpasswordresets
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The autocomplete source is bound before the postback check, so it is set on postbacks as
        ' well as on first load; the value of each entry is the UserID.
        UserAccounts.DataSource = Passwordstate.User.QueryAllUsers()
        UserAccounts.Filter = RadAutoCompleteFilter.Contains
        UserAccounts.DataTextField = "DisplayName"
        UserAccounts.DataValueField = "UserID"

        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        ' Redirect with endResponse True stops the request here, so nothing below runs for a user
        ' without the "PS Password Lists" admin role.
        If SecurityAdmin.QueryIfSecurityAdminRole("PS Password Lists") = False Then
            Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        If Not Page.IsPostBack Then

            ' Inline CSS Styling
            litHead.Text = System.Environment.NewLine & Common.ReturnCSSStyling()

            ' Settings are keyed by grid name and the session screen resolution; the grid-actions
            ' handlers save under these same keys.
            GridSetting.LoadGridSettings("BulkResets", Session("ScreenResolution"), RadGrid1)
            GridSetting.LoadGridSettings("BulkResetsQueue", Session("ScreenResolution"), RadGrid2)

            ' Runs on first load only, so the site list is not rebuilt on each postback.
            QuerySites()

            ' Set Start Date to current Dat-Time
            RadDatePicker1.SelectedDate = Passwordstate.Common.GetCurrentDateTime

            ' A non-empty user culture takes priority over the session's general culture.
            If Session("UserCultureInfo").ToString <> "" Then
                Dim culture As New Globalization.CultureInfo(Session("UserCultureInfo").ToString())
                RadDatePicker1.Culture = culture
            Else
                Dim culture As New Globalization.CultureInfo(Session("CultureInfo").ToString())
                RadDatePicker1.Culture = culture
            End If


            ' Stays disabled until a user entry is added; the EntryAdded and EntryRemoved handlers
            ' toggle it.
            UserOptions.Enabled = False

            ' On a passive node the grid layout actions and queue deletion are switched off, and
            ' the delete link also gets a client-side "return false" and a disabled style.
            If Session("PassiveNode") = True Then
                GridActionsComboBox1.Enabled = False
                GridActionsComboBox2.Enabled = False
                DeleteQueuedRecordsButton.Enabled = False
                DeleteQueuedRecordsButton.Attributes("OnClick") = "return false;"
                DeleteQueuedRecordsButton.CssClass = "stLink_Disabled"
            End If

        End If


    End Sub

    ''' <summary>
    ''' Fills the Sites combo: site rows first in table order, then the all-sites item is inserted
    ''' at index 0 and Internal (value "0") at index 1. With sites A and B the final order is All,
    ''' Internal, A, B, and the all-sites item starts selected.
    ''' </summary>
    Public Sub QuerySites()

        Dim SitesTable As DataTable
        SitesTable = Passwordstate.SiteLocation.QuerySiteLocations(New String() {""})

        ' Loop through  the DataTables create a new Item and add it to the RadComboBox:
        Dim counter As Integer
        counter = 0
        For Each row As DataRow In SitesTable.Rows
            Dim item As RadComboBoxItem = New RadComboBoxItem()
            item.Text = row.Item("SiteLocation").ToString
            item.Value = CStr(row.Item("SiteID"))
            ' Inserting at a running counter appends each item in row order.
            Sites.Items.Insert(counter, item)
            counter = counter + 1
        Next

        Dim SelectAllItem As New RadComboBoxItem()
        SelectAllItem.Text = "-- All Site Locations --"
        SelectAllItem.Value = ""
        SelectAllItem.Selected = True
        Sites.Items.Insert(0, SelectAllItem)

        Dim InternalItem As New RadComboBoxItem()
        InternalItem.Text = "Internal"
        InternalItem.Value = "0"
        Sites.Items.Insert(1, InternalItem)

        Sites.DataBind()
        ' The table is disposed once its rows have been copied into combo items.
        SitesTable.Dispose()

    End Sub

    Private Sub NowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NowButton.Click
        RadDatePicker1.SelectedDate = Passwordstate.Common.GetCurrentDateTime
    End Sub

    ''' <summary>
    ''' The item's Value is split on '¿' and its second segment is passed on, so the value must hold
    ''' at least two segments; for "x¿42" the call gets "42". Item text other than "Delete From
    ''' Queue" does nothing.
    ''' </summary>
    Protected Sub RadMenu1_ItemClick(sender As Object, e As RadMenuEventArgs)
        'Retrieve the clicked context menu item
        Dim MenuValue As String = e.Item.Value
        Dim MenuValueArr() As String = MenuValue.Split("¿"c)
        Dim MenuText As String = e.Item.Text

        Select Case MenuText

            Case "Delete From Queue"

                ResetTask.DeleteFromQueue(MenuValueArr(1))
                RadGrid2.Rebind()

        End Select

    End Sub

    Protected Sub RadGrid2_NeedDataSource(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs) Handles RadGrid2.NeedDataSource
        QueryResetTasksQueue()
    End Sub


    ''' <summary>
    ''' Sets the queue grid's data and the QueuedAt display format.
    ''' </summary>
    Public Sub QueryResetTasksQueue()

        RadGrid2.DataSource = Passwordstate.ResetTask.QueryQueuedResetTasks("")
        Dim QueuedAtColumn As GridBoundColumn
        QueuedAtColumn = CType(RadGrid2.Columns.FindByUniqueName("QueuedAt"), GridBoundColumn)

        ' The format joins the culture's short date and long time patterns; for en-US this gives
        ' "{0:M/d/yyyy h:mm:ss tt}". The False argument makes the patterns come from the culture's
        ' defaults, not from overrides set on the machine.
        If Session("UserCultureInfo").ToString <> "" Then
            Dim newCulture As New Globalization.CultureInfo(Session("UserCultureInfo").ToString(), False)
            Dim dtfi As DateTimeFormatInfo = newCulture.DateTimeFormat
            QueuedAtColumn.DataFormatString = "{0:" + dtfi.ShortDatePattern + " " + dtfi.LongTimePattern + "}"
        Else
            Dim newCulture As New Globalization.CultureInfo(Session("CultureInfo").ToString(), False)
            Dim dtfi As DateTimeFormatInfo = newCulture.DateTimeFormat
            QueuedAtColumn.DataFormatString = "{0:" + dtfi.ShortDatePattern + " " + dtfi.LongTimePattern + "}"
        End If

    End Sub


    ''' <summary>
    ''' Called by the grid when it needs data, for example on paging or Rebind; it also refreshes
    ''' the record count and the reset controls.
    ''' </summary>
    Private Sub RadGrid1_NeedDataSource(ByVal sender As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        Dim dt As Data.DataTable

        ' Only the first user entry is used, together with the UserOptions choice.
        If UserAccounts.Entries.Count = 0 Then
            dt = Passwordstate.Password.QueryPasswords_AdminBulkReset("", "", Sites.SelectedValue, ResetOptions.SelectedValue)
        Else
            dt = Passwordstate.User.QueryLastAccessedVSUpdated(UserAccounts.Entries(0).Value, UserOptions.SelectedValue, True, Sites.SelectedValue, ResetOptions.SelectedValue)
        End If

        RadGrid1.DataSource = dt
        TotalRecordsLabel.Text = "Total Records: " & dt.Rows.Count

        EnableDisableResetControls()
        dt.Dispose()

    End Sub

    Private Sub UserAccounts_EntryAdded(sender As Object, e As AutoCompleteEntryEventArgs) Handles UserAccounts.EntryAdded
        UserOptions.Enabled = True
    End Sub

    Private Sub UserAccounts_EntryRemoved(sender As Object, e As AutoCompleteEntryEventArgs) Handles UserAccounts.EntryRemoved
        UserOptions.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the results and refreshes the count and controls; Rebind then makes the grid raise
    ''' NeedDataSource, which repeats the same query.
    ''' </summary>
    Private Sub SearchButton_Click(sender As Object, e As EventArgs) Handles SearchButton.Click
        Dim dt As Data.DataTable

        If UserAccounts.Entries.Count = 0 Then
            dt = Passwordstate.Password.QueryPasswords_AdminBulkReset("", "", Sites.SelectedValue, ResetOptions.SelectedValue)
        Else
            dt = Passwordstate.User.QueryLastAccessedVSUpdated(UserAccounts.Entries(0).Value, UserOptions.SelectedValue, True, Sites.SelectedValue, ResetOptions.SelectedValue)
        End If

        RadGrid1.DataSource = dt
        TotalRecordsLabel.Text = "Total Records: " & dt.Rows.Count
        dt.Dispose()
        EnableDisableResetControls()
        RadGrid1.Rebind()
    End Sub

    ''' <summary>
    ''' Writes the current query's results as CSV straight to the response output, using the same
    ''' query choice as the search.
    ''' </summary>
    Protected Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click

        If UserAccounts.Entries.Count = 0 Then
            Passwordstate.Common.CreateCSVfile(False, Passwordstate.Password.QueryPasswords_AdminBulkReset("", "", Sites.SelectedValue, ResetOptions.SelectedValue), "g", "", "", "", "", "", "", "", "", "", "", Response.Output, True, {""})
        Else
            Passwordstate.Common.CreateCSVfile(False, Passwordstate.User.QueryLastAccessedVSUpdated(UserAccounts.Entries(0).Value, UserOptions.SelectedValue, True, Sites.SelectedValue, ResetOptions.SelectedValue), "g", "", "", "", "", "", "", "", "", "", "", Response.Output, True, {""})
        End If

    End Sub

    ''' <summary>
    ''' Reapplied on every render so the selection column matches ResetOptions even on requests
    ''' where EnableDisableResetControls did not run.
    ''' </summary>
    Protected Sub RadGrid1_PreRender(sender As Object, e As EventArgs) Handles RadGrid1.PreRender
        If ResetOptions.SelectedValue = "True" Then
            RadGrid1.MasterTableView.GetColumn("ClientSelectColumn").Display = True
        Else
            RadGrid1.MasterTableView.GetColumn("ClientSelectColumn").Display = False
        End If
    End Sub

    ''' <summary>
    ''' Only the value "False" disables the add buttons and hides the selection column; any other
    ''' value enables them. Disabling clears OnClientClick, while enabling clears the OnClick
    ''' attribute.
    ''' </summary>
    Sub EnableDisableResetControls()

        If ResetOptions.SelectedValue = "False" Then
            AddSelectedRecordsButton.Enabled = False
            AddSelectedRecordsButton.OnClientClick = Nothing
            AddSelectedRecordsButton.CssClass = "stLink2_Disabled"
            AddAllRecordsButton.Enabled = False
            AddAllRecordsButton.OnClientClick = Nothing
            AddAllRecordsButton.CssClass = "stLink2_Disabled"
            RadGrid1.MasterTableView.GetColumn("ClientSelectColumn").Display = False
        Else
            AddSelectedRecordsButton.Enabled = True
            AddSelectedRecordsButton.Attributes("OnClick") = ""
            AddSelectedRecordsButton.CssClass = "stLink2"
            AddAllRecordsButton.Enabled = True
            AddAllRecordsButton.Attributes("OnClick") = ""
            AddAllRecordsButton.CssClass = "stLink2"
            RadGrid1.MasterTableView.GetColumn("ClientSelectColumn").Display = True
        End If

    End Sub

    ''' <summary>
    ''' A choice of "0" turns paging off, a number turns paging on with that page size, and "Save"
    ''' keeps the current page size as the value saved. Choosing "50" sets PageSize to 50 and saves
    ''' 50; every choice then resets to the first page and rebinds.
    ''' </summary>
    Protected Sub GridActionsComboBox1_SelectedIndexChanged(sender As Object, e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox1.SelectedIndexChanged

        Dim AutoGridSettings As String = GridActionsComboBox1.SelectedValue

        If AutoGridSettings = "0" Then
            RadGrid1.AllowPaging = False
        ElseIf AutoGridSettings <> "Save" Then
            RadGrid1.AllowPaging = True
            ' The selected string is converted to an integer implicitly.
            RadGrid1.PageSize = AutoGridSettings
        Else ' we do the save here
            AutoGridSettings = RadGrid1.PageSize
        End If

        GridSetting.SaveGridSettings("BulkResets", Session("ScreenResolution"), RadGrid1, AutoGridSettings)
        RadGrid1.CurrentPageIndex = 0
        RadGrid1.Rebind()

        ' Resetting the selection lets the same action be picked again, since SelectedIndexChanged
        ' fires only on a change.
        GridActionsComboBox1.SelectedValue = "Grid Layout Actions..."

        Dim javascriptString As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", javascriptString, True)

    End Sub

    ''' <summary>
    ''' Same handling as the first grid's actions, saved under the "BulkResetsQueue" key for the
    ''' queue grid.
    ''' </summary>
    Protected Sub GridActionsComboBox2_SelectedIndexChanged(sender As Object, e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox2.SelectedIndexChanged

        Dim AutoGridSettings As String = GridActionsComboBox2.SelectedValue

        If AutoGridSettings = "0" Then
            RadGrid2.AllowPaging = False
        ElseIf AutoGridSettings <> "Save" Then
            RadGrid2.AllowPaging = True
            RadGrid2.PageSize = AutoGridSettings
        Else ' we do the save here
            AutoGridSettings = RadGrid2.PageSize
        End If

        GridSetting.SaveGridSettings("BulkResetsQueue", Session("ScreenResolution"), RadGrid2, AutoGridSettings)
        RadGrid2.CurrentPageIndex = 0
        RadGrid2.Rebind()

        GridActionsComboBox2.SelectedValue = "Grid Layout Actions..."

        Dim javascriptString As String = "displayPopupMessage('Grid Settings Successfully Saved.');"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", javascriptString, True)

    End Sub


#Region " Queued Resets Tab Stuff "

    Private Sub RefreshQueuedResetsButton_Click(sender As Object, e As EventArgs) Handles RefreshQueuedResetsButton.Click

        QueryResetTasksQueue()
        RadGrid2.Rebind()

    End Sub

    ''' <summary>
    ''' After clearing the queue the QueuedAt format is set again before Rebind, which reloads the
    ''' queue through NeedDataSource; the client is then told the queue is empty.
    ''' </summary>
    Private Sub DeleteQueuedRecordsButton_Click(sender As Object, e As EventArgs) Handles DeleteQueuedRecordsButton.Click
        ResetTask.DeleteAllRecordsFromQueue()

        Dim QueuedAtColumn As GridBoundColumn
        QueuedAtColumn = CType(RadGrid2.Columns.FindByUniqueName("QueuedAt"), GridBoundColumn)

        If Session("UserCultureInfo").ToString <> "" Then
            Dim newCulture As New Globalization.CultureInfo(Session("UserCultureInfo").ToString(), False)
            Dim dtfi As DateTimeFormatInfo = newCulture.DateTimeFormat
            QueuedAtColumn.DataFormatString = "{0:" + dtfi.ShortDatePattern + " " + dtfi.LongTimePattern + "}"
        Else
            Dim newCulture As New Globalization.CultureInfo(Session("CultureInfo").ToString(), False)
            Dim dtfi As DateTimeFormatInfo = newCulture.DateTimeFormat
            QueuedAtColumn.DataFormatString = "{0:" + dtfi.ShortDatePattern + " " + dtfi.LongTimePattern + "}"
        End If

        RadGrid2.Rebind()

        Dim javascriptString As String = "QueueEmptied();"
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", javascriptString, True)
    End Sub

    Private Sub AddSelectedRecordsButton_Click(sender As Object, e As EventArgs) Handles AddSelectedRecordsButton.Click

        ' SelectedIDs holds comma-separated password IDs that may end in a comma: "12,15," is
        ' trimmed to "12,15" and split into "12" and "15", each queued with the picker's date.
        If SelectedIDs.Text <> "" Then

            'Get the IDs and add to queue

            Dim PasswordIDs As String = SelectedIDs.Text
            Dim QueueIDs As String = PasswordIDs.TrimEnd(","c)
            Dim arrQueueIDs As String() = QueueIDs.Split(",")

            For Each PasswordID As String In arrQueueIDs

                Password.QueuePasswordReset(PasswordID, RadDatePicker1.DbSelectedDate)

            Next

            ' Refresh Reset Tasks Queue
            QueryResetTasksQueue()
            RadGrid2.Rebind()

        Else

            ' Nothing is queued when no records were selected.
            RadAjaxManager1.Alert("You must first chose one or more Password Records to add the queue.")

        End If


    End Sub

    ''' <summary>
    ''' Queues every row the current query returns, not just the rows on the visible grid page.
    ''' </summary>
    Private Sub AddAllRecordsButton_Click(sender As Object, e As EventArgs) Handles AddAllRecordsButton.Click
        Dim dt As Data.DataTable

        If UserAccounts.Entries.Count = 0 Then
            dt = Passwordstate.Password.QueryPasswords_AdminBulkReset("", "", Sites.SelectedValue, ResetOptions.SelectedValue)
        Else
            dt = Passwordstate.User.QueryLastAccessedVSUpdated(UserAccounts.Entries(0).Value, UserOptions.SelectedValue, True, Sites.SelectedValue, ResetOptions.SelectedValue)
        End If

        For Each dr As Data.DataRow In dt.Rows
            ' Each reset uses the date chosen in the picker.
            Password.QueuePasswordReset(dr.Item("PasswordID").ToString(), RadDatePicker1.DbSelectedDate)
        Next

        ' Refresh Reset Tasks Queue
        QueryResetTasksQueue()
        RadGrid2.Rebind()

        dt.Dispose()
    End Sub

#End Region


End Class
