' Stand-in for the sign-in service, which is not rebuilt here: every session is signed in as the
' account named by the "SignInAccount" setting in web.config.
Imports System.Configuration

Public Class SignInService

    Public Shared Function SignIn() As String
        Return ConfigurationManager.AppSettings("SignInAccount")
    End Function

End Class
