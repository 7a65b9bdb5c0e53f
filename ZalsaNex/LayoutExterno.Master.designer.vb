Option Strict On
Option Explicit On

Partial Public Class LayoutExterno

    '''<summary>
    '''Control Head1.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''Control form2.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents form2 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Control imgLogo.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents imgLogo As Global.System.Web.UI.WebControls.Image

    '''<summary>
    '''Control lbZalsanex.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lbZalsanex As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblSubTitulo.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lblSubTitulo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblHora.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lblHora As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control hlAyuda.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents hlAyuda As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''Control Label1.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ContenidoPrincipal.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificación: mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ContenidoPrincipal As Global.System.Web.UI.WebControls.ContentPlaceHolder
End Class
