Namespace ASP
Partial Public Class admin_passwords_bulkpasswordresets_aspx
    Inherits Global.admin_passwords_bulkpasswordresets

    Shared __stringResource As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel

        Dim __ctrl As Telerik.Web.UI.RadAjaxPanel

        __ctrl = New Telerik.Web.UI.RadAjaxPanel
        Me.MainPanel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainPanel"
        Dim __parser1 As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)

        __ctrl.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)

        __ctrl.CssClass = "mainPanel"

        Dim __ctrl1 As System.Web.UI.LiteralControl

        __ctrl1 = Me.__BuildControl__control25

        __parser1.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.WebControls.Image

        __ctrl2 = Me.__BuildControlImage2

        __parser1.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl

        __ctrl3 = Me.__BuildControl__control26

        __parser1.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As Telerik.Web.UI.RadAutoCompleteBox

        __ctrl4 = Me.__BuildControlUserAccounts

        __parser1.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.LiteralControl

        __ctrl5 = Me.__BuildControl__control29

        __parser1.AddParsedSubObject(__ctrl5)

        Dim __ctrl6 As Telerik.Web.UI.RadComboBox

        __ctrl6 = Me.__BuildControlSites

        __parser1.AddParsedSubObject(__ctrl6)

        Dim __ctrl7 As System.Web.UI.LiteralControl

        __ctrl7 = Me.__BuildControl__control30

        __parser1.AddParsedSubObject(__ctrl7)

        Dim __ctrl8 As System.Web.UI.WebControls.LinkButton

        __ctrl8 = Me.__BuildControlSearchButton

        __parser1.AddParsedSubObject(__ctrl8)

        Dim __ctrl9 As System.Web.UI.LiteralControl

        __ctrl9 = Me.__BuildControl__control32

        __parser1.AddParsedSubObject(__ctrl9)

        Dim __ctrl10 As System.Web.UI.WebControls.RadioButtonList

        __ctrl10 = Me.__BuildControlUserOptions

        __parser1.AddParsedSubObject(__ctrl10)

        Dim __ctrl11 As System.Web.UI.LiteralControl

        __ctrl11 = Me.__BuildControl__control36

        __parser1.AddParsedSubObject(__ctrl11)

        Dim __ctrl12 As System.Web.UI.WebControls.Image

        __ctrl12 = Me.__BuildControlSearchLoadingImage

        __parser1.AddParsedSubObject(__ctrl12)

        Dim __ctrl13 As System.Web.UI.LiteralControl

        __ctrl13 = Me.__BuildControl__control37

        __parser1.AddParsedSubObject(__ctrl13)

        Dim __ctrl14 As System.Web.UI.WebControls.RadioButtonList

        __ctrl14 = Me.__BuildControlResetOptions

        __parser1.AddParsedSubObject(__ctrl14)

        Dim __ctrl15 As System.Web.UI.LiteralControl

        __ctrl15 = Me.__BuildControl__control41

        __parser1.AddParsedSubObject(__ctrl15)

        Dim __ctrl16 As Telerik.Web.UI.RadDateTimePicker

        __ctrl16 = Me.__BuildControlRadDatePicker1

        __parser1.AddParsedSubObject(__ctrl16)

        Dim __ctrl17 As System.Web.UI.LiteralControl

        __ctrl17 = Me.__BuildControl__control43

        __parser1.AddParsedSubObject(__ctrl17)

        Dim __ctrl18 As System.Web.UI.WebControls.LinkButton

        __ctrl18 = Me.__BuildControlNowButton

        __parser1.AddParsedSubObject(__ctrl18)

        Dim __ctrl19 As System.Web.UI.LiteralControl

        __ctrl19 = Me.__BuildControl__control45

        __parser1.AddParsedSubObject(__ctrl19)

        Dim __ctrl20 As System.Web.UI.WebControls.Label

        __ctrl20 = Me.__BuildControlSelectedRecordCount

        __parser1.AddParsedSubObject(__ctrl20)

        Dim __ctrl21 As System.Web.UI.LiteralControl

        __ctrl21 = Me.__BuildControl__control46

        __parser1.AddParsedSubObject(__ctrl21)

        Dim __ctrl22 As System.Web.UI.WebControls.LinkButton

        __ctrl22 = Me.__BuildControlAddSelectedRecordsButton

        __parser1.AddParsedSubObject(__ctrl22)

        Dim __ctrl23 As System.Web.UI.LiteralControl

        __ctrl23 = Me.__BuildControl__control48

        __parser1.AddParsedSubObject(__ctrl23)

        Dim __ctrl24 As System.Web.UI.WebControls.Label

        __ctrl24 = Me.__BuildControlTotalRecordsLabel

        __parser1.AddParsedSubObject(__ctrl24)

        Dim __ctrl25 As System.Web.UI.LiteralControl

        __ctrl25 = Me.__BuildControl__control49

        __parser1.AddParsedSubObject(__ctrl25)

        Dim __ctrl26 As System.Web.UI.WebControls.LinkButton

        __ctrl26 = Me.__BuildControlAddAllRecordsButton

        __parser1.AddParsedSubObject(__ctrl26)

        Dim __ctrl27 As System.Web.UI.LiteralControl

        __ctrl27 = Me.__BuildControl__control51

        __parser1.AddParsedSubObject(__ctrl27)

        Dim __ctrl28 As System.Web.UI.WebControls.Image

        __ctrl28 = Me.__BuildControlSearchLoadingImage2

        __parser1.AddParsedSubObject(__ctrl28)

        Dim __ctrl29 As System.Web.UI.LiteralControl

        __ctrl29 = Me.__BuildControl__control52

        __parser1.AddParsedSubObject(__ctrl29)

        Dim __ctrl30 As System.Web.UI.WebControls.Image

        __ctrl30 = Me.__BuildControlImage3

        __parser1.AddParsedSubObject(__ctrl30)

        Dim __ctrl31 As System.Web.UI.LiteralControl

        __ctrl31 = Me.__BuildControl__control53

        __parser1.AddParsedSubObject(__ctrl31)

        Dim __ctrl32 As Telerik.Web.UI.RadAjaxPanel

        __ctrl32 = Me.__BuildControlPasswordsPanel

        __parser1.AddParsedSubObject(__ctrl32)

        Dim __ctrl33 As System.Web.UI.LiteralControl

        __ctrl33 = Me.__BuildControl__control114

        __parser1.AddParsedSubObject(__ctrl33)

        Dim __ctrl34 As System.Web.UI.WebControls.LinkButton

        __ctrl34 = Me.__BuildControlExportButton

        __parser1.AddParsedSubObject(__ctrl34)

        Dim __ctrl35 As System.Web.UI.LiteralControl

        __ctrl35 = Me.__BuildControl__control116

        __parser1.AddParsedSubObject(__ctrl35)

        Dim __ctrl36 As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl36 = Me.__BuildControlGridActions

        __parser1.AddParsedSubObject(__ctrl36)

        Dim __ctrl37 As System.Web.UI.LiteralControl

        __ctrl37 = Me.__BuildControl__control127

        __parser1.AddParsedSubObject(__ctrl37)

        Dim __ctrl38 As System.Web.UI.WebControls.Image

        __ctrl38 = Me.__BuildControlImage1

        __parser1.AddParsedSubObject(__ctrl38)

        Dim __ctrl39 As System.Web.UI.LiteralControl

        __ctrl39 = Me.__BuildControl__control128

        __parser1.AddParsedSubObject(__ctrl39)

        Dim __ctrl40 As Telerik.Web.UI.RadGrid

        __ctrl40 = Me.__BuildControlRadGrid2

        __parser1.AddParsedSubObject(__ctrl40)

        Dim __ctrl41 As System.Web.UI.LiteralControl

        __ctrl41 = Me.__BuildControl__control183

        __parser1.AddParsedSubObject(__ctrl41)

        Dim __ctrl42 As System.Web.UI.WebControls.LinkButton

        __ctrl42 = Me.__BuildControlRefreshQueuedResetsButton

        __parser1.AddParsedSubObject(__ctrl42)

        Dim __ctrl43 As System.Web.UI.LiteralControl

        __ctrl43 = Me.__BuildControl__control185

        __parser1.AddParsedSubObject(__ctrl43)

        Dim __ctrl44 As System.Web.UI.WebControls.LinkButton

        __ctrl44 = Me.__BuildControlDeleteQueuedRecordsButton

        __parser1.AddParsedSubObject(__ctrl44)

        Dim __ctrl45 As System.Web.UI.LiteralControl

        __ctrl45 = Me.__BuildControl__control187

        __parser1.AddParsedSubObject(__ctrl45)

        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl46 = Me.__BuildControlDiv1

        __parser1.AddParsedSubObject(__ctrl46)

        Dim __ctrl47 As System.Web.UI.LiteralControl

        __ctrl47 = Me.__BuildControl__control198

        __parser1.AddParsedSubObject(__ctrl47)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 9056, 36328, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 45384, 29, True)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSelectedIDs() As System.Web.UI.WebControls.TextBox

        Dim __ctrl As System.Web.UI.WebControls.TextBox

        __ctrl = New System.Web.UI.WebControls.TextBox
        Me.SelectedIDs = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SelectedIDs"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 45413, 82, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control200() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 45495, 8, True)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm

        __ctrl = New System.Web.UI.HtmlControls.HtmlForm
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim __parser1 As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl0 As System.Web.UI.LiteralControl

        __ctrl0 = Me.__BuildControl__control9

        __parser1.AddParsedSubObject(__ctrl0)

        Dim __ctrl1 As Telerik.Web.UI.RadScriptManager

        __ctrl1 = Me.__BuildControlRadScriptManager1

        __parser1.AddParsedSubObject(__ctrl1)

        Dim __ctrl1a As System.Web.UI.LiteralControl

        __ctrl1a = Me.__BuildControl__control10

        __parser1.AddParsedSubObject(__ctrl1a)

        Dim __ctrl2 As Telerik.Web.UI.RadAjaxManager

        __ctrl2 = Me.__BuildControlRadAjaxManager1

        __parser1.AddParsedSubObject(__ctrl2)

        Dim __ctrl2a As System.Web.UI.LiteralControl

        __ctrl2a = Me.__BuildControl__control24

        __parser1.AddParsedSubObject(__ctrl2a)

        Dim __ctrl3 As Telerik.Web.UI.RadAjaxPanel

        __ctrl3 = Me.__BuildControlMainPanel

        __parser1.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As System.Web.UI.LiteralControl

        __ctrl4 = Me.__BuildControl__control199

        __parser1.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.WebControls.TextBox

        __ctrl5 = Me.__BuildControlSelectedIDs

        __parser1.AddParsedSubObject(__ctrl5)

        Dim __ctrl6 As System.Web.UI.LiteralControl

        __ctrl6 = Me.__BuildControl__control200

        __parser1.AddParsedSubObject(__ctrl6)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7658, 37852, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</body>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</html>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 45510, 20, True)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_passwords_bulkpasswordresets_aspx)

        __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
        InitializeCulture
        Dim __parser1 As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As System.Web.UI.LiteralControl

        __ctrl1 = Me.__BuildControl__control2

        __parser1.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlHead

        __ctrl2 = Me.__BuildControlHead1

        __parser1.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl

        __ctrl3 = Me.__BuildControl__control8

        __parser1.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlForm

        __ctrl4 = Me.__BuildControlform1

        __parser1.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.LiteralControl

        __ctrl5 = Me.__BuildControl__control201

        __parser1.AddParsedSubObject(__ctrl5)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()

        MyBase.FrameworkInitialize

        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer

        Return 133482248
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)

        Call MyBase.ProcessRequest(context)
    End Sub

    Shared __fileDependencies As Object
End Class
End Namespace
Namespace __ASP
Friend Class FastObjectFactory_app_web_bulkpasswordresets_aspx_8fac2c23
    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_admin_passwords_bulkpasswordresets_aspx() As Object
        Return New ASP.admin_passwords_bulkpasswordresets_aspx
    End Function
End Class
End Namespace
