' Shows the two workflow steps of one study, characterization and data-sheet entry, in states read
' from the workflow state machine. Each request first restores the company, study and study-type
' ids, then loads the states inside a database transaction. On the first request the ids and the
' displayed names come from the query string. On postbacks they come back from the labels, because
' the fields start at zero on every request.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class EstablecerMarcoReferencia

    Inherits BasePage

    ''' <summary>
    ''' Zero until InicializarVariables fills them; a missing or empty parameter leaves its id at
    ''' zero.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            ' The label keeps the raw query value, which is where postbacks read the id back from.
            lblIdEmpresa.Text = Request("IdEmpresa")

            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")

            If (Not IsNothing(Request("IdTipoEstudio"))) Then
                idTipoEstudio = CInt(Request("IdTipoEstudio"))
            End If
            lblIdTipoEstudio.Text = Request("IdTipoEstudio")
        End If

        ' Runs on every request; CInt throws if a label holds non-numeric text.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = CInt(lblIdTipoEstudio.Text)
        End If

    End Sub

    Private Sub CargarEstados()
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            ' The state reads share this transaction: any failure rolls back and rethrows, and the
            ' connection closes either way.
            dataBase.BeginTran()

            Dim paramts As New Dictionary(Of String, String)
            paramts.Add("IdEmpresa", CStr(idEmpresa))
            paramts.Add("IdEstudio", CStr(idEstudio))

            Dim srvSGR As ISistemaGestionRiesgosEtapaUno = _
            DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

            Dim dsEstudio As DsEstudio = srvSGR.CargarEstudio(idEstudio)
            ' The type sent to the controls comes from the stored study, not the query string;
            ' TblEstudio(0) needs the study row to exist.
            paramts.Add("IdTipoEstudio", CStr(dsEstudio.TblEstudio(0).idTipoEstudio))

            Dim estado As EstadoPosible = _
                ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CaracterizacionEstudio", dataBase)
            Me.bapCaracterizacionEstudio.FijarEstado("CaracterizacionEstudio", estado, paramts)

            Dim estadoFicha As EstadoPosible = _
                ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IngresarDatosFicha", dataBase)
            Me.bapIngresarDatosFicha.FijarEstado("IngresarDatosFicha", estadoFicha, paramts)
            ' The data-sheet step keeps its state only for type 1 studies whose characterization
            ' is Inhabilitado. A type 2 study, or a type 1 study in any other characterization
            ' state, gets it disabled.
            If (dsEstudio.TblEstudio(0).idTipoEstudio <> 1) Then
                Me.bapIngresarDatosFicha.Habilitar(False)
            Else
                If (estado <> EstadoPosible.Inhabilitado) Then
                    Me.bapIngresarDatosFicha.Habilitar(False)
                End If
            End If

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Called only on the first request with an IdEstudio; it loads the study a second time just
    ''' for the two names.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim srvSGR As ISistemaGestionRiesgosEtapaUno = _
        DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio = srvSGR.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the ids restored in Page_Load, so the previous page reopens on the same company and
        ' study.
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub

End Class
