' Shows one study's three control-scope activities (by area, by scenario and by study) with their
' state-machine states, and links back to the control specification page. On each load,
' InicializarVariables fixes the company and study ids first, and then CargarEstados uses those
' ids to read each activity's state. On the first request the ids come from the query string and
' are copied into labels. Postbacks skip that step and rebuild the ids from those labels, because
' the fields start at zero on every request.
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class AlcanceControles
    Inherits BasePage

    ''' <summary>
    ''' Set on every load by InicializarVariables; they stay 0 when no id is supplied.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must run before CargarEstados, which reads idEstudio and idEmpresa.
        InicializarVariables()

        CargarEstados()

    End Sub

    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            ' The raw query value is kept in the label so a later postback can rebuild idEmpresa
            ' from it.
            lblIdEmpresa.Text = Request("IdEmpresa")

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' An empty label leaves the id at 0, which is then passed on to the state lookups.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If (lblIdEstudio.Text <> "") Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If


    End Sub

    Private Sub CargarEstados()
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' All three state reads share one transaction: it is committed on success, rolled back on
        ' any error before rethrowing, and the connection is closed either way.
        Try
            dataBase.BeginTran()
            Dim eActividadesProcesoACPorArea As EstadoPosible
            Dim eActividadesProcesoACPorEstudio As EstadoPosible
            Dim eActividadesProcesoACPorEscenario As EstadoPosible

            ' The same id dictionary is passed to all three controls.
            Dim dicParametros As New Dictionary(Of String, String)
            dicParametros.Add("IdEmpresa", CStr(idEmpresa))
            dicParametros.Add("IdEstudio", CStr(idEstudio))


            bapACPorArea.Habilitar(True)
            bapACPorEscenario.Habilitar(True)
            bapACPorEstudio.Habilitar(True)


            eActividadesProcesoACPorEscenario = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEscenario", dataBase)
            bapACPorEscenario.FijarEstado("ACPorEscenario", eActividadesProcesoACPorEscenario, dicParametros)
            eActividadesProcesoACPorArea = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorArea", dataBase)
            bapACPorArea.FijarEstado("ACPorArea", eActividadesProcesoACPorArea, dicParametros)
            eActividadesProcesoACPorEstudio = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEstudio", dataBase)
            bapACPorEstudio.FijarEstado("ACPorEstudio", eActividadesProcesoACPorEstudio, dicParametros)

            dataBase.CommitTran()

        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ServicioSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)


        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = ServicioSistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        ' Assumes the study table has at least one row; row 0 gives both names.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa


    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The ids here were restored from the labels in Page_Load, which runs before this click
        ' handler.
        Response.Redirect("DefinirEspecificacionesControlesEtapa5.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))

    End Sub

End Class
