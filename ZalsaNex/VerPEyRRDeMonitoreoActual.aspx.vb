Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class VerPEyRRDeMonitoreoActual
    Inherits BasePage

    ''' <summary>
    ''' Both fields are reset on every request; InicializarVariables refills them from the label
    ''' texts, which carry the ids across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer

    ''' <summary>
    ''' Carga los valores de la página y de los botones
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' InicializarVariables must run before CargarEstados, because CargarEstados reads the
        ' state machine with idEmpresa, which is still zero until InicializarVariables restores
        ' it.
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()

        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = Request("IdEmpresa")
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            CargarNombreEmpresa(idEmpresa)
            Me.lblIdMonitoreoBcp.Text = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            CalcularPromediosProteccionExistente(idEmpresa)
        End If

        ' On a postback the ids come only from the labels; an empty label leaves its field at
        ' zero.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim LSConfiguracionEmpresa As IConfiguracionEmpresa
        LSConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsDatosEmpresa As DsEmpresa
        dsDatosEmpresa = LSConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads the first row of tblEmpresa, so CargarEmpresa is expected to return at least one
        ' row for this id.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim lsMonitoreoBcp As IMonitoreoBcp
        lsMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim dsDatosMonitoreoBcp As DsMonitoreoBcp
        dsDatosMonitoreoBcp = lsMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        If dsDatosMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            Me.lblIdMonitoreoBcp.Text = dsDatosMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return Me.lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Carga el estado de los botones
    ''' </summary>
    Private Sub CargarEstados()
        ' All state lookups share one connection and one transaction. On any exception the
        ' transaction is rolled back and the exception rethrown, and the connection is closed in
        ' Finally either way.
        Dim database As IDataBase
        database = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            database.BeginTran()
            Dim parametros As New Dictionary(Of String, String)
            ' Every button receives this same dictionary, holding only the company id as a string.
            parametros.Add("IdEmpresa", idEmpresa)
            Me.bapPEyRRPorTipoArea.Habilitar(True)

            Dim estado, estadoTipoArea, estadoEscenario, estadoCategoria As EstadoPosible

            ' The buttons form a chain. PorArea depends on the tipo area state, while PorEscenario
            ' and PorCategoria both depend on the area state held in estado. For example, if tipo
            ' area is Terminado but area is not, PorArea is enabled and the other two are
            ' disabled.
            estadoTipoArea = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRRTipoArea", database)
            Me.bapPEyRRPorTipoArea.FijarEstado("ValorarPeyRRTipoArea", estadoTipoArea, parametros)

            estado = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrArea", database)
            Me.bapPEyRRPorArea.FijarEstado("ValorarPeyRrArea", estado, parametros)

            If estadoTipoArea <> EstadoPosible.Terminado Then Me.bapPEyRRPorArea.Habilitar(False) Else Me.bapPEyRRPorArea.Habilitar(True)

            estadoEscenario = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPeyRrEscenario", database)
            Me.bapPEyRRPorEscenario.FijarEstado("ValorarPeyRrEscenario", estadoEscenario, parametros)

            If (estado <> EstadoPosible.Terminado) Then Me.bapPEyRRPorEscenario.Habilitar(False)

            estadoCategoria = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorPeyRrCategoria", database)
            Me.bapPEyRRPorCategoria.FijarEstado("ValorPeyRrCategoria", estadoCategoria, parametros)
            If (estado <> EstadoPosible.Terminado) Then Me.bapPEyRRPorCategoria.Habilitar(False)


            database.CommitTran()
        Catch e As Exception
            database.RollbackTran()
            Throw e
        Finally
            database.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Devuelve al usuario a la página anterior
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa here comes from the field restored from lblIdEmpresa, so the redirect keeps
        ' both ids after postbacks.
        Response.Redirect("ResultadosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" + Me.lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' Recalculates the historical PEyRR averages by tipo area and by actividad clave. For
    ''' categoria, it uses the model-change variant when ConsultarCambioEnModeloRiesgo returns at
    ''' least one row, and the plain variant otherwise.
    ''' </summary>
    Protected Sub CalcularPromediosProteccionExistente(ByVal idEmpresa As Integer)

        Dim lsMonitoreoBcp As IMonitoreoBcp
        lsMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        lsMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorTipoArea(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))
        lsMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorActividadClave(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))

        Dim dsDatosModRiesgo As DsModRiesgo
        dsDatosModRiesgo = lsMonitoreoBcp.ConsultarCambioEnModeloRiesgo(idEmpresa)
        If dsDatosModRiesgo.TblModRiesgo.Count > 0 Then
            lsMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorCategoriaConCambioModelo(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))
        Else
            lsMonitoreoBcp.CalcularPromedioPEyRRParaHistoricoPorCategoria(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))
        End If
    End Sub
End Class
