Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists a company's controls in a grid and lets the user link one of them to the threat given by
''' IdAmenaza in the query string. On the first request Page_Load fills the grid by IdEmpresa and
''' shows the threat's description and the name of the company that owns the threat. It also stores
''' IdEstudioCategoria in a label, and on every request, postbacks included, it copies that label
''' into a field for the handlers to use. A grid row command saves one threat–control relation and
''' redirects back to this page with Exito, so the fresh request shows the success message. The back
''' button redirects to ListarRelacionesAmenazaControl.aspx, and both redirects carry IdEstudio plus
''' IdEstudioCategoria when it is present.
''' </summary>
Public Class EstablecerRelAmenazaControl
    Inherits BasePage

    '''<summary>
    '''Control lblIdAmenaza.
    '''</summary>
    Protected WithEvents lblIdAmenaza As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEstudioCategoria.
    '''</summary>
    Protected WithEvents lblIdEstudioCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEstudio.
    '''</summary>
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblRuta.
    '''</summary>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNomEmpresa.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblPaso.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblEstablecerRelAmenazaControl.
    '''</summary>
    Protected WithEvents lblEstablecerRelAmenazaControl As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ucErroresLN.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''Control lblRelacionExito.
    '''</summary>
    Protected WithEvents lblRelacionExito As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblAmenaza.
    '''</summary>
    Protected WithEvents lblAmenaza As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblDescripcionAmenaza.
    '''</summary>
    Protected WithEvents lblDescripcionAmenaza As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNoControl.
    '''</summary>
    Protected WithEvents lblNoControl As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control gvListaControl.
    '''</summary>
    Protected WithEvents gvListaControl As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Rebuilt from lblIdEstudioCategoria on every load; it stays 0 when the label is empty, and
    ''' the redirects only use it when the label has text.
    ''' </summary>
    Private idEstudioCategoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request so that business errors show only on the request
        ' whose handler caught them.
        ucErroresLN.Visible = False
        ' The grid and labels are filled only on the first request; on postbacks the grid is not
        ' rebound here, and paging rebinds it in its own handler.
        If Not IsPostBack Then
            'Se carga en el campo de nombre de la empresa que está asociado a la amenaza el cual se pasó como parámetro.
            If Not IsNothing(Request("IdAmenaza")) Then
                'Se realiza llamado al método que carga la grilla con los datos de los controles registrados por la empresa.
                LlenarDatosControles(Request("IdEmpresa"))
                ' Shows the threat's description, then looks up the company name from the threat's
                ' own idEmpresa rather than from the query string.
                CargarNombreAmenaza(Request("IdAmenaza"))
            End If

            If Not IsNothing(Request("IdEstudioCategoria")) Then
                lblIdEstudioCategoria.Text = Request("IdEstudioCategoria") 'Almacena el id de estudio.
            End If
        End If

        ' Runs on postbacks too, because the row command and back handlers run after Load and need
        ' the value in the field.
        If Not lblIdEstudioCategoria.Text = "" Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
        End If

        ' Read on every request because postbacks go back to the same URL, so the query string is
        ' still there for the redirect handlers.
        lblIdEstudio.Text = Request("IdEstudio") 'Almacena el id de estudio.

        ' Request lookups ignore case, so this matches the Exito parameter that the row command
        ' adds to its redirect; only its presence matters, not its value.
        If (Not IsNothing(Request("exito"))) Then
            lblRelacionExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            lblRelacionExito.Visible = "true"
        End If
    End Sub

    ''' <summary>
    ''' Llena el gridview y carga todos los controles de la emrpesa en la pantalla de relacionar una amenaza a sus controles 
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Private Sub LlenarDatosControles(ByVal idEmpresa As Integer)
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsControles As DsControl

        dsControles = ConfiguracionElementoSGR.ConsultarControlesPorEmpresa(idEmpresa)

        ' An empty result hides the grid and shows the "no control" message, so the user never
        ' sees an empty grid.
        If dsControles.Tables(0).Rows.Count <= 0 Then
            gvListaControl.Visible = False
            lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteControl"))
            lblNoControl.Visible = True
        Else
            gvListaControl.DataSource = dsControles
            gvListaControl.DataBind()
            gvListaControl.Visible = True
            lblNoControl.Visible = False
        End If
    End Sub

    Private Sub CargarNombreAmenaza(ByVal IdAmenaza As Integer)
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsAmenaza As DsAmenaza = ConfiguracionElementoSGR.CargarAmenaza(IdAmenaza)
        ' The ": " prefix makes the description read after the threat caption label; the code
        ' expects the threat to return at least one row and reads only row 0.
        lblDescripcionAmenaza.Text = ":  " & dsAmenaza.TblAmenaza(0).descripcionAmenaza
        CargarNombreEmpresa(dsAmenaza.TblAmenaza(0).idEmpresa)
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsempresa As DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(idEmpresa)
        ' Only the first company row is read.
        lblNombreEmpresa.Text = dsempresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub gvListaControl_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaControl.RowCommand
        Dim IdAmenaza As Integer = Request("IdAmenaza")
        Dim IdControl As Integer
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Dim DsAmenazaControl As New DsAmenazaControl()

        ' A blank row is added before anything else so that row 0 exists to be filled; only one
        ' relation is sent per command.
        DsAmenazaControl.TblAmenazaControl.AddTblAmenazaControlRow(DsAmenazaControl.TblAmenazaControl.NewTblAmenazaControlRow())

        Try
            'captura el comando del evento del gridivew
            If e.CommandName = "ESTABLECER RELACION" Then

                'me captura el argumento del comando del evento que en este caso es el IdControl
                IdControl = CInt(e.CommandArgument)

                DsAmenazaControl.TblAmenazaControl(0).idAmenazaControl = 0
                DsAmenazaControl.TblAmenazaControl(0).idAmenaza = IdAmenaza
                DsAmenazaControl.TblAmenazaControl(0).idControl = IdControl

                Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

                ConfiguracionElementoSGR.EstablecerRelacionAmenazaControl(DsAmenazaControl)

                ' Sent as Exito=1 only as a flag. For IdAmenaza=7, IdEmpresa=3, category 4 and
                ' IdEstudio=12, the first URL is
                ' EstablecerRelAmenazaControl.aspx?IdAmenaza=7&IdEmpresa=3&Exito=1&IdEstudioCategoria=4&IdEstudio=12.
                Dim paso As Integer = 1

                If Not lblIdEstudioCategoria.Text = "" Then
                    ' Response.Redirect ends the response with a ThreadAbortException; the Catch
                    ' below does not intercept it because it only takes ExceptionLogicaNegocio.
                    Response.Redirect("EstablecerRelAmenazaControl.aspx?IdAmenaza=" & IdAmenaza & "&IdEmpresa=" & IdEmpresa & "&Exito=" & paso & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    Response.Redirect("EstablecerRelAmenazaControl.aspx?IdAmenaza=" & IdAmenaza & "&IdEmpresa=" & IdEmpresa & "&Exito=" & paso & "&IdEstudio=" & lblIdEstudio.Text)
                End If
            End If
        Catch eln As ExceptionLogicaNegocio
            ' A business-rule failure stays on the page, lists its errors in the user control and
            ' hides any earlier success message.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(eln)
            lblRelacionExito.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' The grid keeps no data source between requests, so paging queries the company's controls
    ''' again and sets the new index before DataBind so that the bind renders that page.
    ''' </summary>
    Protected Sub gvListaControl_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControl.PageIndexChanging
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsControles As DsControl = ConfiguracionElementoSGR.ConsultarControlesPorEmpresa(IdEmpresa)
        gvListaControl.PageIndex = e.NewPageIndex
        gvListaControl.DataSource = dsControles
        gvListaControl.DataBind()
    End Sub

    ''' <summary>
    ''' Returns to the relations list for the same company and threat, keeping the study context the
    ''' same way as the row command does.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Dim IdAmenaza As Integer = Request("IdAmenaza")

        If Not lblIdEstudioCategoria.Text = "" Then
            Response.Redirect("ListarRelacionesAmenazaControl.aspx?IdEmpresa=" & IdEmpresa & "&IdAmenaza=" & IdAmenaza & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("ListarRelacionesAmenazaControl.aspx?IdEmpresa=" & IdEmpresa & "&IdAmenaza=" & IdAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
        End If
    End Sub
End Class
