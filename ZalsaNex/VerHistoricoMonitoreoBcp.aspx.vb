' Shows the history steps of a company's current BCP monitoring and enables them in order. The
' first load takes the company id from the request, loads the company name and current monitoring
' id, and stores both ids in labels. Postbacks rebuild the fields from those labels. On every
' load, CargarEstados reads two state-machine instance states in one transaction and passes them
' to the step controls.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Public Class VerHistoricoMonitoreoBcp
    Inherits BasePage
    Dim idEmpresa As Integer
    ''' <summary>
    ''' This field is set from lblIdMonitoreoBcp, and it stays 0 when no current monitoring exists.
    ''' </summary>
    Dim idMonitoreoBcp As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.InicializarVariables()
        ' The order matters here, because CargarEstados uses the idEmpresa that
        ' InicializarVariables restores.
        Me.CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        If (Not IsPostBack) Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = Request("IdEmpresa")
                Me.CargarNombreEmpresa(idEmpresa)
                lblIdMonitoreoBcp.Text = Me.ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If
        End If
        ' On a postback the query value is not consulted, so the label's persisted text is the
        ' only source of the id.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If Not lblIdMonitoreoBcp.Text = "" Then
            idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim objDsEmp As DsEmpresa = objConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' This throws when CargarEmpresa returns no rows.
        Me.lblNombreEmpresa.Text = objDsEmp.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim serviceMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim objDSMBCP As DsMonitoreoBcp = serviceMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Only the first row of the current monitoring is used. With zero rows, the function
        ' returns the label's existing text.
        If (objDSMBCP.TblMonitoreoBcp.Count > 0) Then
            Me.lblIdMonitoreoBcp.Text = objDSMBCP.TblMonitoreoBcp.Item(0).idMonitoreoBcp
        End If
        Return Me.lblIdMonitoreoBcp.Text
    End Function

    Private Sub CargarEstados()
        Dim idb As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            idb.BeginTran()
            Dim parametrosInst As New System.Collections.Generic.Dictionary(Of String, String)
            ' The same parameter dictionary, keyed IdEmpresa, is handed to both step controls.
            parametrosInst.Add("IdEmpresa", idEmpresa)
            Dim estadoHistoricosPeBcp As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricosPeBcp", idb)
            Me.bapPEyRR.FijarEstado("HistoricosPeBcp", estadoHistoricosPeBcp, parametrosInst)
            Dim estadoHistoricoExpoRiesgo As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "HistoricoExpoRiesgo", idb)
            Me.bapExpoRiesgo.FijarEstado("HistoricoExpoRiesgo", estadoHistoricoExpoRiesgo, parametrosInst)
            ' The exposure history stays disabled until HistoricosPeBcp reaches Finalizada, but
            ' its own state is still set above.
            If estadoHistoricosPeBcp <> EstadoPosible.Finalizada Then
                Me.bapExpoRiesgo.Habilitar(False)
            End If
            idb.CommitTran()
        Catch ex As Exception
            ' The transaction is rolled back and the error rethrown, and Finally always closes the
            ' connection.
            idb.RollbackTran()
            Throw ex
        Finally
            idb.Close()
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The monitoring id is taken from the label text, so it is empty in the URL when no
        ' monitoring was found.
        Response.Redirect("ResultadosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & Me.lblIdMonitoreoBcp.Text)
    End Sub

End Class
