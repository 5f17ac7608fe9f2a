' Stand-in for the product's sign-in, which is not part of this screen: it puts the hospital code
' of the HoCode setting into every session, as the sign-in does for a signed-in user.
Imports System.Web

Public Class SignInStandIn
    Implements IHttpModule

    Public Sub Init(ByVal app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.PostAcquireRequestState, AddressOf PutHospital
    End Sub

    Private Sub PutHospital(ByVal sender As Object, ByVal e As EventArgs)
        Dim context As HttpContext = CType(sender, HttpApplication).Context
        If context.Session IsNot Nothing AndAlso context.Session("HoCode") Is Nothing Then
            context.Session("HoCode") = System.Configuration.ConfigurationManager.AppSettings("HoCode")
        End If
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
