' Clicking the lbLogOut link redirects the browser to Login.aspx, one folder above this page.
Imports System.Web.UI

Public Class LimiteSesionesAlcanzado
    Inherits System.Web.UI.Page

    Private Sub lbLogOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbLogOut.Click
        Response.Redirect("../Login.aspx")
    End Sub
End Class
