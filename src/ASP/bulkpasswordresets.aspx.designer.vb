Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
Partial Public Class admin_passwords_bulkpasswordresets_aspx
    Inherits Global.admin_passwords_bulkpasswordresets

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
End Class
End Namespace
