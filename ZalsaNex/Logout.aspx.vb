Imports System.Web.Security

''' <summary>
''' Ends the user's session: the session leaves the list of registered sessions here and is flagged as logged
''' out, so Session_End does not unregister it a second time; then it returns to Login.
''' </summary>
Public Class Logout
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If Not IsNothing(sesion) AndAlso Not sesion.Logout Then
            ListaSesiones.getInstance.DesregistrarSesion(sesion)
            sesion.Logout = True
        End If
        Session.Abandon()
        FormsAuthentication.SignOut()
        Response.Redirect("~/Login.aspx")
    End Sub

End Class
