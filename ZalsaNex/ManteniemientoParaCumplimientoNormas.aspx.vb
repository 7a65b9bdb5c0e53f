Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page that carries a company id, an audit plan id and an option number from its query string into
''' hidden labels, so that later postbacks can forward the same three values to the listing pages it
''' links to.
''' </summary>
Public Class ManteniemientoParaCumplimientoNormas
    Inherits BasePage

    ''' <summary>
    ''' The three id labels act as per-page storage: Page_Load writes them on the first request and
    ''' reads them back on every request, including postbacks.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblOpcion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents imgMantEscenario As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents lnkMantEscenario As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblMantEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents imgMantNormas As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents lnkMantNormas As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblMantNormas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

#Region "Variables"
    ''' <summary>
    ''' Instance fields start empty on each request, so they are only valid after Page_Load has
    ''' refilled them from the query string or the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcion As Integer
    Dim idPlanAuditoria As Integer
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CType throws if the parameter is present but not a whole number, so a malformed
                ' query string fails the page load.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CType(Request("IdPlanAuditoria"), Integer)
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If
            If Not IsNothing(Request("Opcion")) Then
                opcion = CType(Request("Opcion"), Integer)
                lblOpcion.Text = opcion
                ' Only 1 and 2 get their own route text; any other value, such as Opcion=3 or
                ' Opcion=7, falls through to the CBCP route.
                If (opcion = 1) Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblMantenimientoCSGR"))
                ElseIf (opcion = 2) Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblMantenimientoCRERO"))
                Else
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblMantenimientoCBCP"))
                End If
            End If

        End If
        ' Runs on every request, so click handlers, which run after Load, see the ids saved on the
        ' first visit; an empty label leaves the field at 0.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CType(lblIdPlanAuditoria.Text, Integer)
        End If
        If Not lblOpcion.Text = "" Then
            opcion = CType(lblOpcion.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the loaded company data, which assumes the id matched
    ''' at least one row; an empty table makes the indexer throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim logicaConEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = logicaConEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkMantEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkMantEscenario.Click
        ' Forwards the same three values, so a page opened without IdPlanAuditoria passes
        ' IdPlanAuditoria=0.
        Me.Response.Redirect("ListarEscenariosAuditoria.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub

    Protected Sub lnkMantNormas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkMantNormas.Click
        Me.Response.Redirect("ListarNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub

    ''' <summary>
    ''' Only option 1 has a return target; for any other option the click just posts back and the
    ''' page stays where it is.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If (opcion = 1) Then
            ' Uses the label text rather than the field, so a missing plan id is sent as an empty
            ' parameter instead of 0.
            Response.Redirect("../AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
        End If
    End Sub
End Class
