' Shows, for one study, a grid of generating agents with their inherent risk, plus the company and
' study names. On the first load it reads IdEmpresa and IdEstudio from the request, fills the grid
' and name labels, and writes both ids into labels. Every load then reads the ids back from those
' labels into the page fields, so later event handlers can use them. Choosing an agent opens its
' segment report, and the back button returns to profile selection.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocioImpl
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.LocalizadorServicios
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls
Public Class ListarAgentesGeneradoresEstudio
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on every request and only get their values again in Page_Load.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idEstudio As Int32

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then

            'Traemos variables de la petición
            If Not IsNothing(Request("IdEmpresa")) Then
                ' A missing parameter leaves the id at 0, while a non-numeric value makes CInt
                ' throw.
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))

                'Llenamos el grid de Agentes
                LlenarDatosAgentes(idEstudio)

                'obtener nombre de empresa y estudio
                obtenerNombreEmpresaAndEstudio(idEstudio)

            End If

            'Llenar la variables del Page
            lblIdEmpresa.Text = idEmpresa
            ' The label text survives postbacks and carries both ids to later requests.
            lblIdEstudio.Text = idEstudio


        End If

        'Guardamos las variables
        If lblIdEmpresa.Text <> "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        ' Load runs before click events, so btnVolver_Click sees these ids instead of zeros.
        If lblIdEstudio.Text <> "" Then idEstudio = CInt(lblIdEstudio.Text)

    End Sub


    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim ds As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = servicio.CargarEstudio(idEstudio)
        ' Assumes the study table has at least one row, since reading row 0 of an empty table
        ' throws.
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosAgentes(ByVal idEstudio As Integer)

        Dim ds As DsEstudioAmenazaAgente
        Dim servicio As ISistemaGestionRiesgosEtapaDos = ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        'Se llena el grid
        ds = servicio.ConsultarRiesgoInherentePorAgenteGenerador(idEstudio)

        gvListaAgentes.DataSource = ds
        gvListaAgentes.DataBind()
        gvListaAgentes.Visible = True


    End Sub

    Protected Sub gvListaAgentes_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaAgentes.RowCommand
        idEstudio = CInt(Request("IdEstudio"))
        Try

            If e.CommandName = "VER" Then

                'Tomamos el valor del Comando
                Dim registro As Integer = CInt(e.CommandArgument)

                'Redireccionamos a la página del reporte RI por segmento
                Response.Redirect("ReporteRiesgoInherenteSegmento.aspx?IdAgente=" & registro & "&IdEstudio=" & idEstudio)

            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown, and Page_Load hides the control again on
            ' the next request.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With ids 5 and 12 this goes to SeleccionarPerfilRI.aspx?IdEmpresa=5&amp;IdEstudio=12.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        'Redireccionamos a la página de seleccionar y cargar Perfil RI
        Response.Redirect("SeleccionarPerfilRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
