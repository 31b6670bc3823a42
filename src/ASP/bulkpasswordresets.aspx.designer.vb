Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
Partial Public Class admin_passwords_bulkpasswordresets_aspx
    Inherits Global.admin_passwords_bulkpasswordresets
    Implements System.Web.SessionState.IRequiresSessionState

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control169() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control170), Nothing)
        column.DataField = "SiteLocation"
        column.UniqueName = "SiteLocation"
        column.SortExpression = "SiteLocation"
        column.HeaderText = "Site Location"
        column.DataType = GetType(String)
        column.AllowFiltering = True
        __BuildControl__control172(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control175() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(1, 1)
        literal.TemplateControl = Me
        AddHandler literal.DataBinding, AddressOf __DataBind__control175
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 42484, 49, False})
        Return literal
    End Function

    Public Sub __DataBind__control175(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("Dependencies")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control174(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control175()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control176(ByVal __ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control173() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control174), Nothing)
        column.DataField = "Dependencies"
        column.UniqueName = "Dependencies"
        column.SortExpression = "Dependencies"
        column.HeaderText = "Dependencies"
        column.DataType = GetType(String)
        column.HeaderStyle.Width = New Unit(80.0R, UnitType.Pixel)
        column.ItemStyle.Width = New Unit(80.0R, UnitType.Pixel)
        column.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
        column.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        __BuildControl__control176(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control130(ByVal __ctrl As GridColumnCollection)
        Dim column1 As GridTemplateColumn = __BuildControl__control131()
        __ctrl.Add(column1)
        Dim dateColumn As GridDateTimeColumn = __BuildControl__control140()
        __ctrl.Add(dateColumn)
        Dim column2 As GridTemplateColumn = __BuildControl__control141()
        __ctrl.Add(column2)
        Dim column3 As GridTemplateColumn = __BuildControl__control145()
        __ctrl.Add(column3)
        Dim column4 As GridTemplateColumn = __BuildControl__control149()
        __ctrl.Add(column4)
        Dim column5 As GridTemplateColumn = __BuildControl__control154()
        __ctrl.Add(column5)
        Dim column6 As GridTemplateColumn = __BuildControl__control158()
        __ctrl.Add(column6)
        Dim column7 As GridTemplateColumn = __BuildControl__control163()
        __ctrl.Add(column7)
        Dim column8 As GridTemplateColumn = __BuildControl__control166()
        __ctrl.Add(column8)
        Dim siteLocationColumn As GridTemplateColumn = __BuildControl__control169()
        __ctrl.Add(siteLocationColumn)
        Dim dependenciesColumn As GridTemplateColumn = __BuildControl__control173()
        __ctrl.Add(dependenciesColumn)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control129(ByVal __ctrl As GridTableView)
        __ctrl.DataKeyNames = New String() {"PasswordID", "ResetTaskQueueID"}
        __ctrl.ClientDataKeyNames = New String() {"PasswordID", "ResetTaskQueueID"}
        __ctrl.PagerStyle.Mode = GridPagerMode.Advanced
        __BuildControl__control130(__ctrl.Columns)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control177(ByVal __ctrl As GridGroupingSettings)
        __ctrl.CaseSensitive = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control179(ByVal __ctrl As GridSelecting)
        __ctrl.AllowRowSelect = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control180(ByVal __ctrl As GridResizing)
        __ctrl.AllowResizeToFit = True
        __ctrl.AllowColumnResize = True
        __ctrl.AllowRowResize = False
        __ctrl.ResizeGridOnColumnResize = False
        __ctrl.ClipCellContentOnResize = False
        __ctrl.EnableRealTimeResize = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control178(ByVal __ctrl As GridClientSettings)
        __ctrl.AllowColumnsReorder = True
        __ctrl.ReorderColumnsOnClient = False
        __ctrl.ColumnsReorderMethod = GridClientSettings.GridColumnsReorderMethod.Reorder
        __ctrl.EnableRowHoverStyle = True
        __BuildControl__control179(__ctrl.Selecting)
        __BuildControl__control180(__ctrl.Resizing)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control182(ByVal __ctrl As AnimationSettings)
        __ctrl.Type = AnimationType.OutQuint
        __ctrl.Duration = 200
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control181(ByVal __ctrl As GridFilterMenu)
        __ctrl.Skin = "Metro"
        __ctrl.EnableTheming = True
        __BuildControl__control182(__ctrl.CollapseAnimation)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadGrid2() As RadGrid
        Dim grid As New RadGrid()
        RadGrid2 = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "RadGrid2"
        grid.AllowPaging = True
        grid.AllowSorting = True
        grid.Skin = "Metro"
        grid.AutoGenerateColumns = False
        CType(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
        grid.PageSize = 10
        grid.ShowStatusBar = True
        grid.AllowFilteringByColumn = True
        grid.EnableLinqExpressions = False
        grid.AllowMultiRowSelection = False
        __BuildControl__control129(grid.MasterTableView)
        __BuildControl__control177(grid.GroupingSettings)
        __BuildControl__control178(grid.ClientSettings)
        __BuildControl__control181(grid.FilterMenu)
        Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 33492, 10111, False})
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control183() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            <div style=""margin-top: 8px;"">" & vbCrLf & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43603, 92, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control184() As LiteralControl
        Dim literal As New LiteralControl("Refresh Grid")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43831, 12, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRefreshQueuedResetsButton() As LinkButton
        Dim button As New LinkButton()
        RefreshQueuedResetsButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "RefreshQueuedResetsButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        button.OnClientClick = "RefreshGrid();"
        Dim literal As LiteralControl = __BuildControl__control184()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 43695, 165, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control185() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43860, 43, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control186() As LiteralControl
        Dim literal As New LiteralControl("Delete All Queued Records")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44057, 25, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDeleteQueuedRecordsButton() As LinkButton
        Dim button As New LinkButton()
        DeleteQueuedRecordsButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "DeleteQueuedRecordsButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        button.OnClientClick = "return confirmDeleteAllQueued();"
        Dim literal As LiteralControl = __BuildControl__control186()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 43903, 196, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control187() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44099, 19, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control188() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44173, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control190() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Grid Layout Actions..."
        item.Font.Italic = True
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44388, 76, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control191() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 10 Records"
        item.Value = "10"
        item.ImageUrl = "/images/black-bars-10-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44482, 105, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control192() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 20 Records"
        item.Value = "20"
        item.ImageUrl = "/images/black-bars-20-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44605, 105, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 30 Records"
        item.Value = "30"
        item.ImageUrl = "/images/black-bars-30-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44728, 105, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control194() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 40 Records"
        item.Value = "40"
        item.ImageUrl = "/images/black-bars-40-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44851, 105, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control195() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 50 Records"
        item.Value = "50"
        item.ImageUrl = "/images/black-bars-50-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 44974, 105, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control196() As RadComboBoxItem
        Dim item As New RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to All Records"
        item.Value = "0"
        item.ImageUrl = "/images/black-bars-all-16.png"
        Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 45097, 106, False})
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control189(ByVal __ctrl As RadComboBoxItemCollection)
        Dim item1 As RadComboBoxItem = __BuildControl__control190()
        __ctrl.Add(item1)
        Dim item2 As RadComboBoxItem = __BuildControl__control191()
        __ctrl.Add(item2)
        Dim item3 As RadComboBoxItem = __BuildControl__control192()
        __ctrl.Add(item3)
        Dim item4 As RadComboBoxItem = __BuildControl__control193()
        __ctrl.Add(item4)
        Dim item5 As RadComboBoxItem = __BuildControl__control194()
        __ctrl.Add(item5)
        Dim item6 As RadComboBoxItem = __BuildControl__control195()
        __ctrl.Add(item6)
        Dim item7 As RadComboBoxItem = __BuildControl__control196()
        __ctrl.Add(item7)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridActionsComboBox2() As RadComboBox
        Dim combo As New RadComboBox()
        GridActionsComboBox2 = combo
        combo.ApplyStyleSheetSkin(Me)
        combo.ID = "GridActionsComboBox2"
        combo.Skin = "Metro"
        combo.Width = New Unit(160.0R, UnitType.Pixel)
        combo.AutoPostBack = True
        combo.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
        __BuildControl__control189(combo.Items)
        Me.__PageInspector_SetTraceData(New Object() {combo, Nothing, 44183, 1074, False})
        Return combo
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 45257, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Div1 = div
        div.ID = "Div1"
        CType(div, IAttributeAccessor).SetAttribute("style", "display: inline;")
        Dim leadingLiteral As LiteralControl = __BuildControl__control188()
        Dim combo As RadComboBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(leadingLiteral)
        combo = __BuildControlGridActionsComboBox2()
        parser.AddParsedSubObject(combo)
        trailingLiteral = __BuildControl__control197()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 44118, 1151, False})
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control198() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                </div>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 45269, 92, True})
        Return literal
    End Function
    ' Page_Load is wired with Handles, as the markup sets AutoEventWireup="false".
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ' Page Inspector's trace data; it is only collected when Visual Studio's Page Inspector is
    ' attached, which it never is here.
    Private Sub __PageInspector_SetTraceData(ByVal ParamArray parameters As Object())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Return New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(New LiteralControl("<title>Bulk Password Resets</title>"))
        Dim literal As New Literal()
        litHead = literal
        literal.ID = "litHead"
        parser.AddParsedSubObject(literal)
        Dim block As New RadCodeBlock()
        RadCodeBlock1 = block
        block.ID = "RadCodeBlock1"
        CType(block, IParserAccessor).AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(block)
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Return New LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf &
            "function displayPopupMessage(message) { alert(message); }" & vbCrLf &
            "function QueueEmptied() { displayPopupMessage('All queued password resets have been deleted.'); }" & vbCrLf &
            "function confirmDeleteAllQueued() { return confirm('Delete all queued password resets?'); }" & vbCrLf &
            "function RefreshGrid() { document.getElementById('SearchLoadingImage2').style.display = ''; }" & vbCrLf &
            "function GridActionsIndexChanging(sender) { return sender.value != 'Grid Layout Actions...'; }" & vbCrLf &
            "document.addEventListener('change', function (e) {" & vbCrLf &
            "    if (e.target.className != 'rgSelect') return;" & vbCrLf &
            "    var ids = '', boxes = document.querySelectorAll('#RadGrid1 input.rgSelect:checked');" & vbCrLf &
            "    for (var i = 0; i < boxes.length; i++) ids += boxes[i].value + ',';" & vbCrLf &
            "    document.getElementById('SelectedIDs').value = ids;" & vbCrLf &
            "    document.getElementById('SelectedRecordCount').innerHTML = boxes.length;" & vbCrLf &
            "});" & vbCrLf & "</script>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Return New LiteralControl(vbCrLf & "<body>" & vbCrLf)
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As RadScriptManager
        Dim manager As New RadScriptManager()
        RadScriptManager1 = manager
        manager.ID = "RadScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
        Dim manager As New RadAjaxManager()
        RadAjaxManager1 = manager
        manager.ID = "RadAjaxManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Return New LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildImage(ByVal id As String, ByVal url As String, ByVal hidden As Boolean) As Image
        Dim image As New Image()
        image.ID = id
        image.ImageUrl = url
        If hidden Then image.Style("display") = "none"
        Return image
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As Image
        Image2 = __BuildImage("Image2", "/images/bulk-reset-16.png", False)
        Return Image2
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Return New LiteralControl(" <b>Bulk Password Resets</b>" & vbCrLf & "            <p>User Account: ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlUserAccounts() As RadAutoCompleteBox
        Dim box As New RadAutoCompleteBox()
        UserAccounts = box
        box.ID = "UserAccounts"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Return New LiteralControl(" Site Location: ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSites() As RadComboBox
        Dim combo As New RadComboBox()
        Sites = combo
        combo.ID = "Sites"
        Return combo
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildLinkButton(ByVal id As String, ByVal text As String, ByVal cssClass As String) As LinkButton
        Dim button As New LinkButton()
        button.ID = id
        button.CssClass = cssClass
        button.CausesValidation = False
        CType(button, IParserAccessor).AddParsedSubObject(New LiteralControl(text))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSearchButton() As LinkButton
        SearchButton = __BuildLinkButton("SearchButton", "Search", "stLink")
        Return SearchButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Return New LiteralControl("</p>" & vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildRadioButtonList(ByVal id As String, ByVal values As String(), ByVal texts As String()) As RadioButtonList
        Dim list As New RadioButtonList()
        list.ID = id
        list.RepeatDirection = RepeatDirection.Horizontal
        For i As Integer = 0 To values.Length - 1
            list.Items.Add(New ListItem(texts(i), values(i)))
        Next
        list.Items(0).Selected = True
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlUserOptions() As RadioButtonList
        UserOptions = __BuildRadioButtonList("UserOptions", New String() {"NotUpdated", "All"}, New String() {"Passwords not updated since the user last accessed them", "All passwords the user has accessed"})
        Return UserOptions
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSearchLoadingImage() As Image
        SearchLoadingImage = __BuildImage("SearchLoadingImage", "/images/loading-16.png", True)
        Return SearchLoadingImage
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlResetOptions() As RadioButtonList
        ResetOptions = __BuildRadioButtonList("ResetOptions", New String() {"True", "False"}, New String() {"Passwords enabled for resets", "Passwords not enabled for resets"})
        Return ResetOptions
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As LiteralControl
        Return New LiteralControl(vbCrLf & "            <p>Reset at: ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadDatePicker1() As RadDateTimePicker
        Dim picker As New RadDateTimePicker()
        RadDatePicker1 = picker
        picker.ID = "RadDatePicker1"
        Return picker
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNowButton() As LinkButton
        NowButton = __BuildLinkButton("NowButton", "Now", "stLink")
        Return NowButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As LiteralControl
        Return New LiteralControl("</p>" & vbCrLf & "            <p>Selected Records: ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSelectedRecordCount() As Label
        Dim label As New Label()
        SelectedRecordCount = label
        label.ID = "SelectedRecordCount"
        label.Text = "0"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAddSelectedRecordsButton() As LinkButton
        AddSelectedRecordsButton = __BuildLinkButton("AddSelectedRecordsButton", "Add Selected Records to Queue", "stLink2")
        Return AddSelectedRecordsButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As LiteralControl
        Return New LiteralControl(" | ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTotalRecordsLabel() As Label
        Dim label As New Label()
        TotalRecordsLabel = label
        label.ID = "TotalRecordsLabel"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAddAllRecordsButton() As LinkButton
        AddAllRecordsButton = __BuildLinkButton("AddAllRecordsButton", "Add All Records to Queue", "stLink2")
        Return AddAllRecordsButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSearchLoadingImage2() As Image
        SearchLoadingImage2 = __BuildImage("SearchLoadingImage2", "/images/loading-16.png", True)
        Return SearchLoadingImage2
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As LiteralControl
        Return New LiteralControl("</p>" & vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage3() As Image
        Image3 = __BuildImage("Image3", "/images/bulk-reset-16.png", False)
        Return Image3
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As LiteralControl
        Return New LiteralControl(" <b>Search Results</b>" & vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPasswordsPanel() As RadAjaxPanel
        Dim panel As New RadAjaxPanel()
        PasswordsPanel = panel
        panel.ID = "PasswordsPanel"
        CType(panel, IParserAccessor).AddParsedSubObject(__BuildControlRadGrid1())
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildBoundColumn(ByVal column As GridBoundColumn, ByVal field As String, ByVal header As String) As GridBoundColumn
        column.DataField = field
        column.UniqueName = field
        column.HeaderText = header
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadGrid1() As RadGrid
        Dim grid As New RadGrid()
        RadGrid1 = grid
        grid.ID = "RadGrid1"
        grid.AllowPaging = True
        grid.PageSize = 10
        grid.AutoGenerateColumns = False
        grid.MasterTableView.DataKeyNames = New String() {"PasswordID"}
        grid.MasterTableView.ClientDataKeyNames = New String() {"PasswordID"}
        Dim selectColumn As New GridClientSelectColumn()
        selectColumn.UniqueName = "ClientSelectColumn"
        grid.Columns.Add(selectColumn)
        grid.Columns.Add(__BuildBoundColumn(New GridBoundColumn(), "Title", "Title"))
        grid.Columns.Add(__BuildBoundColumn(New GridBoundColumn(), "UserName", "User Name"))
        grid.Columns.Add(__BuildBoundColumn(New GridBoundColumn(), "PasswordList", "Password List"))
        grid.Columns.Add(__BuildBoundColumn(New GridBoundColumn(), "HostName", "Host Name"))
        grid.Columns.Add(__BuildBoundColumn(New GridBoundColumn(), "SiteLocation", "Site Location"))
        grid.Columns.Add(__BuildBoundColumn(New GridDateTimeColumn(), "LastUpdated", "Last Updated"))
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As LiteralControl
        Return New LiteralControl(vbCrLf & "            <p>")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlExportButton() As LinkButton
        ExportButton = __BuildLinkButton("ExportButton", "Export to CSV", "stLink")
        Return ExportButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As LiteralControl
        Return New LiteralControl(" | ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridActions() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        GridActions = div
        div.ID = "GridActions"
        CType(div, IAttributeAccessor).SetAttribute("style", "display: inline;")
        Dim combo As New RadComboBox()
        GridActionsComboBox1 = combo
        combo.ID = "GridActionsComboBox1"
        combo.AutoPostBack = True
        combo.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
        __BuildControl__control189(combo.Items)
        CType(div, IParserAccessor).AddParsedSubObject(combo)
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As LiteralControl
        Return New LiteralControl("</p>" & vbCrLf & "            <p>")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage1() As Image
        Image1 = __BuildImage("Image1", "/images/bulk-reset-16.png", False)
        Return Image1
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As LiteralControl
        Return New LiteralControl(" <b>Queued Password Resets</b></p>" & vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control132), Nothing)
        column.UniqueName = "Actions"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control132(ByVal __ctrl As Control)
        Dim menu As New RadContextMenu()
        menu.ID = "RadMenu1"
        menu.Items.Add(New RadMenuItem With {.Text = "Delete From Queue"})
        AddHandler menu.ItemClick, AddressOf RadMenu1_ItemClick
        AddHandler menu.DataBinding, AddressOf __DataBind__control133
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(menu)
    End Sub

    Public Sub __DataBind__control133(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As RadContextMenu = CType(sender, RadContextMenu)
        target.Items(0).Value = Convert.ToString(Me.Eval("PasswordID")) & "¿" & Convert.ToString(Me.Eval("ResetTaskQueueID"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As GridDateTimeColumn
        Dim column As New GridDateTimeColumn()
        column.DataField = "QueuedAt"
        column.UniqueName = "QueuedAt"
        column.HeaderText = "Queued At"
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control172(ByVal __ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As GridTemplateColumn
        Return __BuildEvalColumn("Title", "Title")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As GridTemplateColumn
        Return __BuildEvalColumn("UserName", "User Name")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As GridTemplateColumn
        Return __BuildEvalColumn("PasswordList", "Password List")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As GridTemplateColumn
        Return __BuildEvalColumn("Description", "Description")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As GridTemplateColumn
        Return __BuildEvalColumn("AccountType", "Account Type")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As GridTemplateColumn
        Return __BuildEvalColumn("HostName", "Host Name")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As GridTemplateColumn
        Return __BuildEvalColumn("LastUpdated", "Last Updated")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildEvalColumn(ByVal field As String, ByVal header As String) As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(Sub(__ctrl) __BuildEvalLiteral(__ctrl, field)), Nothing)
        column.DataField = field
        column.UniqueName = field
        column.HeaderText = header
        Return column
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildEvalLiteral(ByVal __ctrl As Control, ByVal field As String)
        Dim literal As New DataBoundLiteralControl(1, 1)
        literal.TemplateControl = Me
        AddHandler literal.DataBinding, Sub(sender, e) literal.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval(field)), System.Globalization.CultureInfo.CurrentCulture))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control170(ByVal __ctrl As Control)
        __BuildEvalLiteral(__ctrl, "SiteLocation")
    End Sub
End Class
End Namespace
