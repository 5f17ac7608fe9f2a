' Builds a new ASP.ip_ippackagebilling_aspx page instance and returns it typed as Object.
Namespace __ASP
    Friend Class FastObjectFactory_app_web_ippackagebilling_aspx_e82a4a1f
        ''' <summary>
        ''' Private, so the class cannot be instantiated; callers use the shared Create method.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_ip_ippackagebilling_aspx() As Object
            Return New Global.ASP.ip_ippackagebilling_aspx
        End Function
    End Class
End Namespace
