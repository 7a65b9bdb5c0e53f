' Shows the state of the three business continuity monitoring steps for one company and lets the
' user go back to the compliance page. The company id arrives in the query string on the first
' request and is carried in hidden labels across postbacks. On every load the page first restores
' the ids and then reads each step's state from the "MonitoreoBcp" state machine, all within one
' database transaction. Each step is enabled only once the step before it is Terminada.
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos

Public Class ResultadosMonitoreoBcp
    Inherits BasePage

#Region "Miembros"
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
#End Region

#Region "Metodos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    ''' <summary>
    ''' The query string is read only on the first request. After that, the company id lives in
    ''' lblIdEmpresa and the monitoring id in lblIdMonitoreoBcp, and both fields are rebuilt from
    ''' those labels on every postback. With no query value and empty labels, both fields stay 0.
    ''' </summary>
    Private Sub InicializarVariables()
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = CInt(Request("IdEmpresa"))
            lblIdEmpresa.Text = Request("IdEmpresa")
            CargarNombreEmpresa(idEmpresa)
            lblIdMonitoreoBcp.Text = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim config As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = config.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Writes the idMonitoreoBcp of the first row of the company's current monitoring into
    ''' lblIdMonitoreoBcp and returns the label text. When no row comes back, the label keeps its
    ''' previous text, which is empty on a first request.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim mbcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim ds As DsMonitoreoBcp = mbcp.CargarMonitoreoActualDeBcp(idEmpresa)
        If ds.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = ds.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    Private Sub CargarEstados()
        'obtenemos la base de datos
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim estado As EstadoPosible
        Dim parametros As New Dictionary(Of String, String)
        Try
            ' All three state lookups share one transaction, which is committed only after every
            ' control has been set. Any exception rolls the transaction back and is rethrown, and
            ' the connection is closed in every case.
            dataBase.BeginTran()
            parametros.Add("IdEmpresa", idEmpresa)
            Dim estadoValorarPEyRRBcp = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ValorarPEyRRBcp", dataBase)
            bapPEyRR.FijarEstado("ValorarPEyRRBcp", estadoValorarPEyRRBcp, parametros)

            Dim estadoverExposicionRiesgo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "VerExposicionRiesgo", dataBase)
            bapExpoRiesgo.FijarEstado("VerExposicionRiesgo", estadoverExposicionRiesgo, parametros)
            ' The steps are gated in sequence: the exposure view is disabled unless valuation is
            ' Terminada, and below, the history is disabled unless the exposure view is Terminada.
            If estadoValorarPEyRRBcp <> EstadoPosible.Terminada Then
                bapExpoRiesgo.Habilitar(False)
            End If

            estado = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricoMonitoreoBcp", dataBase)
            bapHistoricos.FijarEstado("HistoricoMonitoreoBcp", estado, parametros)
            If estadoverExposicionRiesgo <> EstadoPosible.Terminada Then
                bapHistoricos.Habilitar(False)
            End If
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Both ids are passed back so the previous page reopens the same company and monitoring.
        Response.Redirect("MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub
#End Region

End Class
