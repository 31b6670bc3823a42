' Stand-in for Telerik.Web.UI's combo box, autocomplete box, date-time picker, menu and AJAX
' controls, which no registry here serves: small working controls on System.Web's own, with only
' the members the page and its compiled class use.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadAjaxManager
        Inherits Control

        Public Sub Alert(ByVal message As String)
            ScriptManager.RegisterStartupScript(Page, GetType(RadAjaxManager), "alert", "alert('" & HttpUtility.JavaScriptStringEncode(message) & "');", True)
        End Sub
    End Class

    Public Class RadComboBoxItem
        Inherits WebControl

        Private _value As String

        Public Property Text As String = ""
        Public Property ImageUrl As String
        Public Property Selected As Boolean

        ''' <summary>The item's text when no value was set.</summary>
        Public Property Value As String
            Get
                Return If(_value, Text)
            End Get
            Set(ByVal value As String)
                _value = value
            End Set
        End Property
    End Class

    Public Class RadComboBoxItemCollection
        Inherits Collection(Of RadComboBoxItem)
    End Class

    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal text As String, ByVal oldText As String, ByVal value As String, ByVal oldValue As String)
            Me.Text = text
            Me.OldText = oldText
            Me.Value = value
            Me.OldValue = oldValue
        End Sub

        Public ReadOnly Property Text As String
        Public ReadOnly Property OldText As String
        Public ReadOnly Property Value As String
        Public ReadOnly Property OldValue As String
    End Class

    ''' <summary>A select list; its items and choice are kept in view state across postbacks.</summary>
    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As RadComboBoxSelectedIndexChangedEventArgs)

        Public ReadOnly Property Items As New RadComboBoxItemCollection
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property OnClientSelectedIndexChanging As String

        Private _oldItem As RadComboBoxItem

        Public ReadOnly Property SelectedItem As RadComboBoxItem
            Get
                For Each item As RadComboBoxItem In Items
                    If item.Selected Then Return item
                Next
                Return If(Items.Count > 0, Items(0), Nothing)
            End Get
        End Property

        Public Property SelectedValue As String
            Get
                Return If(SelectedItem Is Nothing, "", SelectedItem.Value)
            End Get
            Set(ByVal value As String)
                For Each item As RadComboBoxItem In Items
                    item.Selected = (item.Value = value)
                Next
            End Set
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                ' This stub renders a native select element and ignores Skin. Telerik's combo box
                ' renders its own skinned markup, driven by client script.
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        Protected Overrides Function SaveViewState() As Object
            Dim texts As New List(Of String)
            Dim values As New List(Of String)
            For Each item As RadComboBoxItem In Items
                texts.Add(item.Text)
                values.Add(item.Value)
            Next
            Return New Object() {MyBase.SaveViewState(), texts.ToArray(), values.ToArray(), SelectedValue}
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim state As Object() = CType(savedState, Object())
            MyBase.LoadViewState(state(0))
            If Items.Count = 0 Then
                Dim texts As String() = CType(state(1), String())
                Dim values As String() = CType(state(2), String())
                For i As Integer = 0 To texts.Length - 1
                    Items.Add(New RadComboBoxItem With {.Text = texts(i), .Value = values(i)})
                Next
            End If
            SelectedValue = CStr(state(3))
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            If AutoPostBack Then
                Dim postBack As String = Page.ClientScript.GetPostBackEventReference(Me, "")
                If Not String.IsNullOrEmpty(OnClientSelectedIndexChanging) Then
                    ' Here the client handler gets only the element, and it cancels the postback
                    ' by returning false. Telerik's client events pass a sender and event
                    ' arguments, and a handler cancels through args.set_cancel(true).
                    postBack = "if (" & OnClientSelectedIndexChanging & "(this) !== false) " & postBack
                End If
                writer.AddAttribute("onchange", postBack)
            End If
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim selected As RadComboBoxItem = SelectedItem
            For Each item As RadComboBoxItem In Items
                writer.Write("<option value=""" & HttpUtility.HtmlAttributeEncode(item.Value) & """" & If(item Is selected, " selected=""selected""", "") & ">" & HttpUtility.HtmlEncode(item.Text) & "</option>")
            Next
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String = postCollection(postDataKey)
            If posted = SelectedValue Then Return False
            _oldItem = SelectedItem
            SelectedValue = posted
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            If AutoPostBack Then
                RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs(SelectedItem.Text, _oldItem.Text, SelectedItem.Value, _oldItem.Value))
            End If
        End Sub
    End Class

    Public Enum RadAutoCompleteFilter
        Contains
        StartsWith
    End Enum

    Public Class AutoCompleteBoxEntry
        Public Property Text As String
        Public Property Value As String
    End Class

    Public Class AutoCompleteEntryEventArgs
        Inherits EventArgs

        Public Sub New(ByVal entry As AutoCompleteBoxEntry)
            Me.Entry = entry
        End Sub

        Public ReadOnly Property Entry As AutoCompleteBoxEntry
    End Class

    ''' <summary>
    ''' A text box of entries separated by ";", offering its data source's texts. Each posted entry
    ''' is matched against the data source by its Filter once the page has loaded, since the page
    ''' assigns the data source in Page_Load.
    ''' </summary>
    Public Class RadAutoCompleteBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event EntryAdded(ByVal sender As Object, ByVal e As AutoCompleteEntryEventArgs)
        Public Event EntryRemoved(ByVal sender As Object, ByVal e As AutoCompleteEntryEventArgs)

        Public Property DataSource As Object
        Public Property DataTextField As String
        Public Property DataValueField As String
        Public Property Filter As RadAutoCompleteFilter
        Public Property Entries As New List(Of AutoCompleteBoxEntry)

        Private _posted As String

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Input
            End Get
        End Property

        Protected Overrides Function SaveViewState() As Object
            Dim pairs As New List(Of String)
            For Each entry As AutoCompleteBoxEntry In Entries
                pairs.Add(entry.Text)
                pairs.Add(entry.Value)
            Next
            Return New Object() {MyBase.SaveViewState(), pairs.ToArray()}
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim state As Object() = CType(savedState, Object())
            MyBase.LoadViewState(state(0))
            Dim pairs As String() = CType(state(1), String())
            For i As Integer = 0 To pairs.Length - 1 Step 2
                Entries.Add(New AutoCompleteBoxEntry With {.Text = pairs(i), .Value = pairs(i + 1)})
            Next
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            _posted = postCollection(postDataKey)
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            Dim oldEntries As List(Of AutoCompleteBoxEntry) = Entries
            Entries = New List(Of AutoCompleteBoxEntry)
            For Each token As String In _posted.Split(";"c)
                Dim entry As AutoCompleteBoxEntry = FindEntry(token.Trim())
                If entry IsNot Nothing Then Entries.Add(entry)
            Next
            For Each entry As AutoCompleteBoxEntry In Entries
                If Not oldEntries.Exists(Function(old) old.Value = entry.Value) Then RaiseEvent EntryAdded(Me, New AutoCompleteEntryEventArgs(entry))
            Next
            For Each entry As AutoCompleteBoxEntry In oldEntries
                If Not Entries.Exists(Function(current) current.Value = entry.Value) Then RaiseEvent EntryRemoved(Me, New AutoCompleteEntryEventArgs(entry))
            Next
        End Sub

        ''' <summary>
        ''' The stub resolves each typed token to the first data item whose text matches by Filter,
        ''' so a partial token becomes that item. In Telerik's box, entries are chosen from its
        ''' drop-down on the client.
        ''' </summary>
        Private Function FindEntry(ByVal token As String) As AutoCompleteBoxEntry
            If token = "" Then Return Nothing
            For Each item As Object In DataItems()
                Dim text As String = Convert.ToString(DataBinder.Eval(item, DataTextField))
                Dim found As Boolean
                If Filter = RadAutoCompleteFilter.Contains Then
                    found = text.IndexOf(token, StringComparison.CurrentCultureIgnoreCase) >= 0
                Else
                    found = text.StartsWith(token, StringComparison.CurrentCultureIgnoreCase)
                End If
                If found Then Return New AutoCompleteBoxEntry With {.Text = text, .Value = Convert.ToString(DataBinder.Eval(item, DataValueField))}
            Next
            Return Nothing
        End Function

        Private Function DataItems() As IEnumerable
            If TypeOf DataSource Is System.Data.DataTable Then Return CType(DataSource, System.Data.DataTable).DefaultView
            Return CType(DataSource, IEnumerable)
        End Function

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute("list", ClientID & "_list")
            writer.AddAttribute(HtmlTextWriterAttribute.Value, String.Join("; ", Entries.ConvertAll(Function(entry) entry.Text)))
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            MyBase.Render(writer)
            writer.Write("<datalist id=""" & ClientID & "_list"">")
            For Each item As Object In DataItems()
                writer.Write("<option value=""" & HttpUtility.HtmlAttributeEncode(Convert.ToString(DataBinder.Eval(item, DataTextField))) & """></option>")
            Next
            writer.Write("</datalist>")
        End Sub
    End Class

    ''' <summary>A text box for a date and time, written and read in its Culture.</summary>
    Public Class RadDateTimePicker
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Property SelectedDate As DateTime?
            Get
                Return CType(ViewState("SelectedDate"), DateTime?)
            End Get
            Set(ByVal value As DateTime?)
                ViewState("SelectedDate") = value
            End Set
        End Property

        ''' <summary>
        ''' DbSelectedDate is read-only in this stub, while Telerik's picker also lets it be set.
        ''' </summary>
        Public ReadOnly Property DbSelectedDate As Object
            Get
                Return SelectedDate
            End Get
        End Property

        Public Property Culture As CultureInfo
            Get
                Return New CultureInfo(CStr(If(ViewState("Culture"), CultureInfo.CurrentCulture.Name)))
            End Get
            Set(ByVal value As CultureInfo)
                ViewState("Culture") = value.Name
            End Set
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Input
            End Get
        End Property

        ''' <summary>
        ''' The stub renders a plain text input with no calendar or time pop-up, unlike Telerik's
        ''' picker.
        ''' </summary>
        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            If SelectedDate.HasValue Then writer.AddAttribute(HtmlTextWriterAttribute.Value, SelectedDate.Value.ToString("g", Culture))
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As DateTime
            If DateTime.TryParse(postCollection(postDataKey), Culture, DateTimeStyles.None, posted) Then
                SelectedDate = posted
            Else
                SelectedDate = Nothing
            End If
            ' Returning False means the stub raises no change event, while Telerik's picker offers
            ' a SelectedDateChanged server event.
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub
    End Class

    Public Class RadMenuItem
        Public Property Text As String
        Public Property Value As String
    End Class

    Public Class RadMenuEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As RadMenuItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As RadMenuItem
    End Class

    Public Delegate Sub RadMenuEventHandler(ByVal sender As Object, ByVal e As RadMenuEventArgs)

    ''' <summary>A list of links, each posting back its item's index to raise ItemClick.</summary>
    Public Class RadContextMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Event ItemClick As RadMenuEventHandler

        Public ReadOnly Property Items As New List(Of RadMenuItem)

        ''' <summary>
        ''' The stub always renders its items as visible links. Telerik's context menu stays hidden
        ''' until it is shown over its target, usually by right-click.
        ''' </summary>
        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            For i As Integer = 0 To Items.Count - 1
                writer.Write("<a href=""" & Page.ClientScript.GetPostBackClientHyperlink(Me, i.ToString()) & """>" & HttpUtility.HtmlEncode(Items(i).Text) & "</a>")
            Next
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            RaiseEvent ItemClick(Me, New RadMenuEventArgs(Items(CInt(eventArgument))))
        End Sub
    End Class

End Namespace
