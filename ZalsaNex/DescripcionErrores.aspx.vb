''' <summary>
''' Every load of this page throws an ArgumentException, so it never renders.
''' </summary>
Public Class DescripcionErrores
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Throw New ArgumentException()
    End Sub

End Class
