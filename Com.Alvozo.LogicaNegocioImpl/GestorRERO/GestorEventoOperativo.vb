' Business service for operational risk events: queries them by company or by event, saves an
' event's general information, and reads values by area, agent or operational line within a risk
' category. Net loss is computed here, not read from storage, as the legal-currency amount minus
' the recovered amount plus the amount recovered by insurance, both when one event is loaded and
' before it is saved. Saving runs inside a transaction and then reloads the event by the id the
' DAO returns, so the caller gets the stored values with the net loss computed again. Deactivation
' and the type, line and area save call the DAO without opening a transaction here.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Namespace GestorRERO
Public Class GestorEventoOperativo
    ''' <summary>
    ''' Created on the first getInstance call and shared by every later caller.
    ''' </summary>
    Private Shared instance As GestorEventoOperativo = Nothing
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorEventoOperativo
        If IsNothing(instance) Then
            instance = New GestorEventoOperativo()
        End If
        Return instance
    End Function

    Public Function ConsultarEventosDeRiesgoOperativoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Assumes the query returns at least one row in TblEventoOperativo; only that first row gets
    ''' the computed net loss. Example: 1000 in legal currency, 200 recovered and 300 recovered by
    ''' insurance give a net loss of 500.
    ''' </summary>
    Public Function ConsultarInformacionGeneralDeEventoPorIdEvento(ByVal IdEventoOperativo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Dim dsEvento As DsEventoOperativo = dao.ConsultarInformacionGeneralDeEventoPorIdEvento(IdEventoOperativo)
        'Calcular perdida neta del evento
        dsEvento.TblEventoOperativo(0).perdidaNeta = dsEvento.TblEventoOperativo(0).cuantiaMonedaLegal - (dsEvento.TblEventoOperativo(0).cuantiaRecuperada + dsEvento.TblEventoOperativo(0).cuantiaRecuperadaPorseguro)
        Return dsEvento
    End Function

    Public Function GuardarInformacionGeneralEventoOperativo(ByVal eventoOperativo As DsEventoOperativo) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idEvento As Integer
        ' Set before saving so the DAO receives the same net loss the load method computes;
        ' recoveries larger than the amount give a negative value, for example 100 - (80 + 50) =
        ' -30.
        eventoOperativo.TblEventoOperativo(0).perdidaNeta = eventoOperativo.TblEventoOperativo(0).cuantiaMonedaLegal - (eventoOperativo.TblEventoOperativo(0).cuantiaRecuperada + eventoOperativo.TblEventoOperativo(0).cuantiaRecuperadaPorseguro)
        Try
            db.BeginTran()
            idEvento = dao.GuardarInformacionGeneralDeUnEventoOperativo(eventoOperativo, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
        ' Reached only when the save succeeded, since any failure is rethrown first, and only
        ' after the Finally has closed the connection used for the save.
        Return ConsultarInformacionGeneralDeEventoPorIdEvento(idEvento)
    End Function

    ''' <summary>
    ''' Passes the dataset straight to the DAO with no IDataBase, so unlike the general-information
    ''' save no transaction is opened here around it.
    ''' </summary>
    Public Sub GuardarTipoLineaAreaEventoOperativo(ByVal eventoOperativo As DsEventoOperativo)
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        dao.GuardarTipoLineaAreaEventoOperativo(eventoOperativo)
    End Sub

    Public Function ConsultarIntervencionDeTercerosEnEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarIntervencionDeTercerosEnEvento(idEventoOperativo)
    End Function

    Public Function ConsultarIdentificadorAndNombreEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Only rows whose inactivo flag is set are sent, one DAO call per row with that row's event id
    ''' and user id; other rows are ignored, and no transaction is opened here around the loop.
    ''' </summary>
    Public Sub InactivarEventos(ByVal eventos As DsEventoOperativo)
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        For Each evento As DsEventoOperativo.TblEventoOperativoRow In eventos.TblEventoOperativo.Rows
            If evento.inactivo Then
                dao.InactivarEventoPorIdEventoOperativo(evento.idEventoOperativo, evento.idUsuario)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The area, agent and line methods below come in pairs: one lists the items tied to a
    ''' company's events, the other reads the legal-currency value for one item within a risk
    ''' category.
    ''' </summary>
    Public Function ConsultarAreasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarAreasAsociadasAEventosDeEmpresa(idEmpresa)
    End Function

    Public Function ConsultarValorMonedaLegalEnCategoriaAndArea(ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarValorMonedaLegalEnCategoriaAndArea(idArea, idCategoriaRiesgo)
    End Function

    Public Function ConsultarAgentesAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarAgentesAsociadosAEventosDeEmpresa(idEmpresa)
    End Function

    Public Function ConsultarValorMonedaLegalEnCategoriaAndAgente(ByVal idAgente As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarValorMonedaLegalEnCategoriaAndAgente(idAgente, idCategoriaRiesgo)
    End Function

    Public Function ConsultarLineasAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarLineasAsociadosAEventosDeEmpresa(idEmpresa)
    End Function

    Public Function ConsultarValorMonedaLegalEnCategoriaAndLinea(ByVal idLineaOperativa As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
        Dim dao As IDaoEventoOperativo
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        Return dao.ConsultarValorMonedaLegalEnCategoriaAndLinea(idLineaOperativa, idCategoriaRiesgo)
    End Function
End Class
End Namespace
