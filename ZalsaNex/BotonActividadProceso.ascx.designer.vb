Option Strict On
Option Explicit On


Partial Public Class BotonActividadProceso

    '''<summary>
    '''Control imgImagenActividad.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents imgImagenActividad As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''Control lnkUrlDestino.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnkUrlDestino As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control lblEstadoActividad.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lblEstadoActividad As Global.System.Web.UI.WebControls.Label
End Class
