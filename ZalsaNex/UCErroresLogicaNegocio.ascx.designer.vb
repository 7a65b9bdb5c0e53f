Option Strict On
Option Explicit On


Partial Public Class UCErroresLogicaNegocio

    '''<summary>
    '''Control lstErrores.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lstErrores As Global.System.Web.UI.WebControls.DataList
End Class
