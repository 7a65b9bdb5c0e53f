' Shows the state of four steps of a risk management study (control scope, cost-benefit analysis,
' cost-effectiveness analysis and control specifications) for the company and study passed in the
' query string. On the first request the two ids are copied into labels and the study and company
' names are shown. On every request the ids are read back from those labels before CargarEstados
' queries the state machine for each step, inside one database transaction. The back button
' returns to PaginaSGR.aspx with the same ids.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos

Partial Public Class DefinirEspecificacionesControlesEtapa5
    Inherits BasePage

    ''' <summary>
    ''' Reset on each request. They only hold a value after InicializarVariables, and stay 0 when no
    ''' id is known.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        ' The query string is read only on the first request. The labels keep the ids across
        ' postbacks, so later requests work without the query string.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            ' The names are loaded only when IdEstudio is present. A non-numeric IdEstudio or
            ' IdEmpresa makes CInt throw.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            Me.lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' Runs on every request, postbacks included, so the fields always come from the label
        ' text. For example, if the label holds "7", idEmpresa becomes 7. An empty label leaves
        ' the field at 0.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If
    End Sub

    Private Sub CargarEstados()
        Dim DataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim estadoAlcanceDeControles As EstadoPosible
        Dim estadoAnalisisCostoBeneficio As EstadoPosible
        Dim estadoAnalisisCostoEfectividad As EstadoPosible
        Dim estadoDefinirEspecificacionesDeControles As EstadoPosible
        Try
            ' All four state lookups share this transaction. It is committed at the end, or rolled
            ' back and the exception rethrown, and the connection is closed in either case.
            DataBase.BeginTran()
            ' The same company and study ids are handed to every step button through FijarEstado.
            Dim parametros As New Dictionary(Of String, String)
            parametros.Add("IdEmpresa", CStr(idEmpresa))
            parametros.Add("IdEstudio", CStr(idEstudio))

            bapAlcanceDeControles.Habilitar(True)
            bapAnalisisCostoBeneficio.Habilitar(True)
            bapAnalisisCostoEfectividad.Habilitar(True)
            bapDefinirEspecificacionesDeControles.Habilitar(True)

            ' Each step's state is looked up by study id, methodology name and step name, and that
            ' state is passed to the matching button.
            estadoAlcanceDeControles = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                         "MetodologiaSistemaGestionDeRiesgos", "AlcanceDeControles", DataBase)
            bapAlcanceDeControles.FijarEstado("AlcanceDeControles", estadoAlcanceDeControles, parametros)


            estadoAnalisisCostoBeneficio = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                         "MetodologiaSistemaGestionDeRiesgos", "AnalisisCostoBeneficio", DataBase)
            bapAnalisisCostoBeneficio.FijarEstado("AnalisisCostoBeneficio", estadoAnalisisCostoBeneficio, parametros)

            If (estadoAlcanceDeControles <> EstadoPosible.NotAvailable) Or estadoAlcanceDeControles = EstadoPosible.NotAvailable Then
                bapAnalisisCostoBeneficio.Habilitar(True)
                bapAlcanceDeControles.Habilitar(True)
            End If

            estadoAnalisisCostoEfectividad = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                         "MetodologiaSistemaGestionDeRiesgos", "AnalisisCostoEfectividad", DataBase)
            bapAnalisisCostoEfectividad.FijarEstado("AnalisisCostoEfectividad", estadoAnalisisCostoEfectividad, parametros)

            If ((estadoAnalisisCostoBeneficio <> EstadoPosible.NotAvailable) Or estadoAnalisisCostoBeneficio = EstadoPosible.NotAvailable) Then
                bapAnalisisCostoEfectividad.Habilitar(True)
            End If

            estadoDefinirEspecificacionesDeControles = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, _
                                                                                        "MetodologiaSistemaGestionDeRiesgos", "DefinirEspecificacionesDeControles", DataBase)
            bapDefinirEspecificacionesDeControles.FijarEstado("DefinirEspecificacionesDeControles", estadoDefinirEspecificacionesDeControles, parametros)
            If ((estadoAnalisisCostoEfectividad <> EstadoPosible.NotAvailable) Or estadoAnalisisCostoEfectividad = EstadoPosible.NotAvailable) Then
                bapDefinirEspecificacionesDeControles.Habilitar(True)
            End If

            DataBase.CommitTran()
        Catch ex As Exception
            DataBase.RollbackTran()
            Throw ex
        Finally
            DataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the first row of the loaded study dataset for both names, so it needs at least one row
    ''' for the given id.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim SistemaGR As ISistemaGestionRiesgosEtapaUno
        Dim dsDatosEstudio As DsEstudio
        SistemaGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsDatosEstudio = SistemaGR.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Carries the current ids back to the main page. If no id was ever supplied, the redirect
    ''' sends IdEmpresa=0 and IdEstudio=0.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
