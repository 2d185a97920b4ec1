Imports System.Web.Configuration

''' <summary>
''' Stand-in for the record's sign-in, which is not part of this page: where the session has no
''' hospital (HoCode) or user (UserCode), it fills them from web.config appSettings. It checks no
''' credentials.
''' </summary>
Public Class SignInStandIn
    Implements IHttpModule

    Public Sub Init(ByVal app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.PostAcquireRequestState,
            Sub(sender As Object, e As EventArgs)
                Dim session As SessionState.HttpSessionState = app.Context.Session
                If session Is Nothing Then Return
                If session("HoCode") Is Nothing Then session("HoCode") = WebConfigurationManager.AppSettings("HoCode")
                If session("UserCode") Is Nothing Then session("UserCode") = WebConfigurationManager.AppSettings("UserCode")
            End Sub
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub

End Class
