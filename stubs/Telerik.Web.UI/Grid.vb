' Stand-in for Telerik.Web.UI's RadGrid, which no registry here serves: a small working grid on
' System.Web's own controls, with only the members the page and its compiled class use.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Enum GridPagerMode
        NextPrev
        NumericPages
        Advanced
    End Enum

    Public Enum AnimationType
        None
        Linear
        OutQuint
    End Enum

    Public Class GridPagerStyle
        ''' <summary>
        ''' The stub never reads Mode, and its pager always writes one numbered link per page.
        ''' </summary>
        Public Property Mode As GridPagerMode
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean = True
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
    End Class

    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Swap
            Reorder
        End Enum
        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod
        Public Property EnableRowHoverStyle As Boolean
        ''' <summary>
        ''' The stub reads none of these client settings, so rows cannot be selected, resized or
        ''' reordered in the browser as Telerik's grid allows.
        ''' </summary>
        Public ReadOnly Property Selecting As New GridSelecting
        Public ReadOnly Property Resizing As New GridResizing
    End Class

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings
    End Class

    ''' <summary>A rendered data row; the naming and data item container of its templates.</summary>
    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer, IDataItemContainer

        Private ReadOnly _dataItem As Object
        Private ReadOnly _index As Integer

        Public Sub New(ByVal dataItem As Object, ByVal index As Integer)
            _dataItem = dataItem
            _index = index
        End Sub

        Public ReadOnly Property DataItem As Object Implements IDataItemContainer.DataItem
            Get
                Return _dataItem
            End Get
        End Property

        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex
            Get
                Return _index
            End Get
        End Property

        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return _index
            End Get
        End Property
    End Class

    Public MustInherit Class GridColumn
        Public Property UniqueName As String
        Public Property DataField As String
        Public Property HeaderText As String
        Public Property SortExpression As String
        Public Property DataType As Type
        Public Property AllowFiltering As Boolean = True
        Public Property Display As Boolean = True
        Public ReadOnly Property HeaderStyle As New TableItemStyle
        Public ReadOnly Property ItemStyle As New TableItemStyle

        Public MustOverride Sub InitializeCell(ByVal cell As TableCell, ByVal item As GridItem, ByVal owner As GridTableView)
    End Class

    Public Class GridBoundColumn
        Inherits GridColumn

        Public Property DataFormatString As String = "{0}"

        Public Overrides Sub InitializeCell(ByVal cell As TableCell, ByVal item As GridItem, ByVal owner As GridTableView)
            ' Values are always HTML-encoded here. Telerik's bound column leaves them unencoded
            ' unless its HtmlEncode is set.
            cell.Text = HttpUtility.HtmlEncode(String.Format(DataFormatString, DataBinder.Eval(item.DataItem, DataField)))
        End Sub
    End Class

    Public Class GridDateTimeColumn
        Inherits GridBoundColumn
    End Class

    Public Class GridTemplateColumn
        Inherits GridColumn

        Public Property ItemTemplate As ITemplate

        Public Overrides Sub InitializeCell(ByVal cell As TableCell, ByVal item As GridItem, ByVal owner As GridTableView)
            ItemTemplate.InstantiateIn(cell)
        End Sub
    End Class

    ''' <summary>Renders a checkbox per row whose value is the row's first client data key.</summary>
    Public Class GridClientSelectColumn
        Inherits GridColumn

        ''' <summary>
        ''' The stub's checkbox carries the row's first client data key as its value and is not tied
        ''' to row selection. Telerik's select column toggles the row's selection, which the grid
        ''' then tracks.
        ''' </summary>
        Public Overrides Sub InitializeCell(ByVal cell As TableCell, ByVal item As GridItem, ByVal owner As GridTableView)
            Dim key As String = Convert.ToString(DataBinder.Eval(item.DataItem, owner.ClientDataKeyNames(0)))
            cell.Text = "<input type=""checkbox"" class=""rgSelect"" value=""" & HttpUtility.HtmlAttributeEncode(key) & """ />"
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Public Function FindByUniqueName(ByVal uniqueName As String) As GridColumn
            For Each column As GridColumn In Me
                If column.UniqueName = uniqueName Then Return column
            Next
            Return Nothing
        End Function
    End Class

    Public Class GridTableView
        Public Property DataKeyNames As String() = New String() {}
        Public Property ClientDataKeyNames As String() = New String() {}
        Public ReadOnly Property PagerStyle As New GridPagerStyle
        Public ReadOnly Property Columns As New GridColumnCollection

        Public Function GetColumn(ByVal uniqueName As String) As GridColumn
            Return Columns.FindByUniqueName(uniqueName)
        End Function
    End Class

    ''' <summary>
    ''' Raises NeedDataSource on every load and on Rebind, as it keeps no rows of its own between
    ''' requests, and renders the current page of its DataSource through its columns.
    ''' </summary>
    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer, IPostBackEventHandler

        Public Event NeedDataSource(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs)

        Public Property DataSource As Object
        Public Property Skin As String
        ''' <summary>
        ''' The stub stores AllowSorting and AllowFilteringByColumn but never reads them. It renders
        ''' no sort links or filter row, which Telerik's grid does when they are True.
        ''' </summary>
        Public Property AllowSorting As Boolean
        Public Property AutoGenerateColumns As Boolean
        Public Property ShowStatusBar As Boolean
        Public Property AllowFilteringByColumn As Boolean
        Public Property EnableLinqExpressions As Boolean
        Public Property AllowMultiRowSelection As Boolean
        Public ReadOnly Property MasterTableView As New GridTableView
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings
        Public ReadOnly Property ClientSettings As New GridClientSettings
        Public ReadOnly Property FilterMenu As New GridFilterMenu

        Private _rowCount As Integer

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return MasterTableView.Columns
            End Get
        End Property

        Public Property AllowPaging As Boolean
            Get
                Return CBool(If(ViewState("AllowPaging"), False))
            End Get
            Set(ByVal value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return CInt(If(ViewState("PageSize"), 10))
            End Get
            Set(ByVal value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Return CInt(If(ViewState("CurrentPageIndex"), 0))
            End Get
            Set(ByVal value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        ''' <summary>
        ''' Rebinding on every load differs from Telerik's grid, which raises NeedDataSource on
        ''' first load and when paging, sorting or filtering needs fresh data, and otherwise
        ''' restores its rows from view state.
        ''' </summary>
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            Rebind()
        End Sub

        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            Dim rows As New List(Of Object)
            Dim source As Object = DataSource
            If TypeOf source Is DataTable Then source = CType(source, DataTable).DefaultView
            If source IsNot Nothing Then
                For Each row As Object In CType(source, IEnumerable)
                    rows.Add(row)
                Next
            End If
            _rowCount = rows.Count
            Dim first As Integer = 0
            Dim count As Integer = rows.Count
            If AllowPaging Then
                If CurrentPageIndex * PageSize >= rows.Count Then CurrentPageIndex = 0
                first = CurrentPageIndex * PageSize
                count = Math.Min(PageSize, rows.Count - first)
            End If

            Controls.Clear()
            Dim table As New Table()
            table.ID = "Table"
            Controls.Add(table)
            Dim header As New TableHeaderRow()
            For Each column As GridColumn In Columns
                Dim cell As New TableHeaderCell()
                cell.Text = HttpUtility.HtmlEncode(column.HeaderText)
                cell.ApplyStyle(column.HeaderStyle)
                header.Cells.Add(cell)
            Next
            table.Rows.Add(header)
            For index As Integer = first To first + count - 1
                Dim item As New GridItem(rows(index), index)
                item.ID = "Row" & index
                table.Rows.Add(item)
                For Each column As GridColumn In Columns
                    Dim cell As New TableCell()
                    cell.ApplyStyle(column.ItemStyle)
                    item.Cells.Add(cell)
                    column.InitializeCell(cell, item, MasterTableView)
                Next
                item.DataBind()
            Next
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim table As Table = CType(Controls(0), Table)
            For Each row As TableRow In table.Rows
                For i As Integer = 0 To Columns.Count - 1
                    ' Display False leaves the cells out of the output here. Telerik still renders
                    ' such a column and hides it with CSS.
                    row.Cells(i).Visible = Columns(i).Display
                Next
            Next
            MyBase.RenderContents(writer)
            If AllowPaging AndAlso _rowCount > PageSize Then
                writer.Write("<div class=""rgPager"">")
                For page As Integer = 0 To (_rowCount - 1) \ PageSize
                    writer.Write(String.Format("<a href=""{0}"">{1}</a> ", Me.Page.ClientScript.GetPostBackClientHyperlink(Me, "Page$" & page), page + 1))
                Next
                writer.Write("</div>")
            End If
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            CurrentPageIndex = CInt(eventArgument.Substring(5))
            Rebind()
        End Sub
    End Class

End Namespace
