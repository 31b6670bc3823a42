Imports System.Configuration
Imports System.Data
Imports System.Globalization

Public Class Global_asax
    Inherits HttpApplication

    ''' <summary>
    ''' Signs the session in and sets what the pages read: the user's culture (empty when the user
    ''' has none), the server's culture, the screen resolution the grid settings are stored under,
    ''' and whether this is a passive node.
    ''' </summary>
    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Dim UserID As String = SignInService.SignIn()
        Session("UserID") = UserID
        Dim users As DataTable = Passwordstate.Database.Query("SELECT CultureInfo FROM Users WHERE UserID = @p0", UserID)
        Session("UserCultureInfo") = If(users.Rows.Count > 0, Convert.ToString(users.Rows(0)("CultureInfo")), "")
        Session("CultureInfo") = CultureInfo.CurrentCulture.Name
        Session("ScreenResolution") = Request.Browser.ScreenPixelsWidth & "x" & Request.Browser.ScreenPixelsHeight
        Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
    End Sub

End Class
