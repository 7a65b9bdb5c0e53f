' Shows a business logic exception's error list by binding it to lstErrores; callers pass the
' exception to llenarErrores.
Imports Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
Imports Com.Alvozo.LogicaNegocio


Partial Public Class UCErroresLogicaNegocio
    Inherits System.Web.UI.UserControl


    Public Sub llenarErrores(ByVal exLN As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio)
        lstErrores.DataSource = exLN.getListaErrores()
        lstErrores.DataBind()
    End Sub

End Class
