' Builds a new emr_antenatalcourse_aspx page instance on each call and returns it as Object.
Namespace __ASP
    Friend Class FastObjectFactory_app_web_antenatalcourse_aspx_24f97c27

        ''' <summary>
        ''' Private constructor stops instantiation, so only the shared method is used.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_emr_antenatalcourse_aspx() As Object
            Return New Global.ASP.emr_antenatalcourse_aspx()
        End Function

    End Class
End Namespace
