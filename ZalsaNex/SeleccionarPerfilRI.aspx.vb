Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Two fields hold the ids for the current request only, since page fields are not kept between
''' postbacks; InicializarVariables rebuilds them on every request.
''' </summary>
Public Class SeleccionarPerfilRI
    Inherits BasePage
    Private idEmpresa As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    ''' <summary>
    ''' On the first load the ids come from the query string and are copied into lblIdEmpresa and
    ''' lblIdEstudio; on postbacks the labels are the only source, so they must keep their Text
    ''' between requests. Assigning a query value to an Integer field converts it implicitly, so a
    ''' non-numeric value throws.
    ''' </summary>
    Private Sub InicializarVariables()
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = Request("IdEstudio")
                ' The names of the company and study are looked up only when IdEstudio was
                ' supplied; without it the name labels stay as the markup leaves them.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' An empty label leaves the field at its default of 0, which is then used for the state
        ' lookups and the return link.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
    End Sub


    ''' <summary>
    ''' Page_Load calls this on every request, postbacks included. All reads and writes share one
    ''' transaction. Each stage button is disabled unless the stage before it is Terminado, giving
    ''' the chain Categoria, Area, Escenario, Agente, Segmento.
    ''' </summary>
    Private Sub CargarEstados()
        Dim db As IDataBase
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()

            Dim estadoEvaluacionInstanciaRIA As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", db)
            ' Indefinido means no state has been recorded for this study yet. The stage is then
            ' set to Disponible, so this write happens only on the first visit for a study.
            If (estadoEvaluacionInstanciaRIA = EstadoPosible.Indefinido) Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", EstadoPosible.Disponible, db)
            End If

            Dim estadoEvaluacionInstanciaBCP, estadoEvaluacionInstanciaSegmento As EstadoPosible
            Dim estadoEvaluacionInstanciaDependencia, estadoEvaluacionInstanciaEscenario, estadoEvaluacionInstanciaPerfil As EstadoPosible
            Dim estadoInstancia As Dictionary(Of String, String)
            estadoInstancia = New Dictionary(Of String, String)
            ' Each button receives the same dictionary; the Integer ids are stored as strings.
            estadoInstancia.Add("IdEmpresa", idEmpresa)
            estadoInstancia.Add("IdEstudio", idEstudio)

            estadoEvaluacionInstanciaBCP = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CategoriaRiesgoPRI", db)
            bapCategoria.FijarEstado("CategoriaRiesgoPRI", estadoEvaluacionInstanciaBCP, estadoInstancia)
            estadoEvaluacionInstanciaDependencia = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciaPRI", db)
            bapArea.FijarEstado("DependenciaPRI", estadoEvaluacionInstanciaDependencia, estadoInstancia)

            ' For example, if CategoriaRiesgoPRI is Disponible or Indefinido, bapArea keeps its
            ' own state but cannot be used.
            If estadoEvaluacionInstanciaBCP <> EstadoPosible.Terminado Then
                bapArea.Habilitar(False)
            End If

            estadoEvaluacionInstanciaEscenario = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenarioPRI", db)
            bapEscenario.FijarEstado("EscenarioPRI", estadoEvaluacionInstanciaEscenario, estadoInstancia)

            If estadoEvaluacionInstanciaDependencia <> EstadoPosible.Terminado Then
                bapEscenario.Habilitar(False)
            End If

            estadoEvaluacionInstanciaPerfil = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "RiesgoInherenteAgente", db)
            bapAgente.FijarEstado("RiesgoInherenteAgente", estadoEvaluacionInstanciaPerfil, estadoInstancia)

            If estadoEvaluacionInstanciaEscenario <> EstadoPosible.Terminado Then
                bapAgente.Habilitar(False)
            End If

            estadoEvaluacionInstanciaSegmento = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Segmento", db)
            bapSegmento.FijarEstado("Segmento", estadoEvaluacionInstanciaSegmento, estadoInstancia)

            If estadoEvaluacionInstanciaPerfil <> EstadoPosible.Terminado Then
                bapSegmento.Habilitar(False)
            End If
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    'Carga los nombres de la empresa y estudio de al parte de arriba antes de los botones de cada estudio
    Protected Sub obtenerNombreEmpresaAndEstudio(idEstudio As Integer)
        ' This assumes CargarEstudio returns at least one row; Item(0) throws on an empty
        ' TblEstudio.
        Dim ctrGestorRiesgos As ISistemaGestionRiesgosEtapaUno
        ctrGestorRiesgos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dtsEstudios As DsEstudio
        dtsEstudios = ctrGestorRiesgos.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dtsEstudios.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dtsEstudios.TblEstudio.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Both ids are passed back so the previous page can rebuild its context.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ValorarRiesgosPotenciales.aspx" & "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
