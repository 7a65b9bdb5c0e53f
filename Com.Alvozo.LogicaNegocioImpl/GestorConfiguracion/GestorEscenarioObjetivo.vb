Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion

    ''' <summary>
    ''' Business rules for links between a scenario and an objective. A scenario and objective pair
    ''' may be linked only once, and a link still used in a study cannot be deleted. Only one
    ''' instance exists, reached through getInstance.
    ''' </summary>
    Public Class GestorEscenarioObjetivo

#Region "Atributos"
        ''' <summary>
        ''' Instancia de la clase.
        ''' </summary>
        Private Shared instance As GestorEscenarioObjetivo = Nothing

#End Region

#Region "Constructores"

        ''' <summary>
        ''' Constructor privado
        ''' </summary>
        Private Sub New()

        End Sub

#End Region

#Region "Metodos"

        ''' <summary>
        ''' Retorna la unica instancia de la clase <see cref="GestorEscenarioObjetivo"></see>
        ''' </summary>
        ''' <returns>Instancia de la clase.</returns>
        Public Shared Function getInstance() As GestorEscenarioObjetivo
            ' Built on the first call; later calls return the same object.
            If IsNothing(instance) Then
                instance = New GestorEscenarioObjetivo()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Crea o actualiza escenario objetivo en el modelo fisico de datos
        ''' </summary>
        ''' <param name="escenarioObjetivo">Objeto de negocio DsEscenarioObjetivo</param>
        Public Sub GuardarEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo)

            Dim expLogicaNegocio As ExceptionLogicaNegocio
            Dim errorLogicaNegocio As ErrorLogicaNegocio
            '---------------Codigo------------------
            Dim daoEscenarioObjetivo As IDaoEscenarioObjetivo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenarioObjetivo)

            '--verifica si existe la relacion
            Dim dsEscenarioObjetivo As DsEscenarioObjetivo

            ' Only the first row is read, so the dataset must hold at least one row. The lookup is
            ' by the scenario and objective pair, not by the link's own id.
            dsEscenarioObjetivo = daoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo(escenarioObjetivo.TblEscenarioObjetivo(0).idEscenario, escenarioObjetivo.TblEscenarioObjetivo(0).idObjetivo)

            ' Any existing row for the pair rejects the save, with no comparison of ids. Resaving
            ' a link whose pair is already stored therefore fails, even when it is that same link.
            If (dsEscenarioObjetivo.TblEscenarioObjetivo.Count > 0) Then
                expLogicaNegocio = New ExceptionLogicaNegocio
                errorLogicaNegocio = New ErrorLogicaNegocio()
                ' The message has no placeholder, so it is used as is without String.Format.
                errorLogicaNegocio.Descripcion = My.Resources.DescripcionErrores.RelacionYaExiste
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)
            End If

            ' The connection is requested only after the pair check passes, so a rejected save
            ' opens no transaction.
            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                ' The DAO writes through dbc, so the save commits or rolls back as one unit.
                dbc.BeginTran()

                Dim idEscenarioObjetivo As Long
                'Se guarda la relacion del escenario objetivo
                idEscenarioObjetivo = daoEscenarioObjetivo.GuardarEscenarioObjetivo(escenarioObjetivo, dbc)

                dbc.CommitTran()

            Catch ex As Exception
                ' Roll back, then rethrow so the caller sees the failure. Finally closes the
                ' connection on both paths.
                dbc.RollbackTran()
                Throw (ex)
            Finally
                dbc.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Cargar la relacion del escenario objetivo en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEscenarioObjetivo">Identificador de la relacion escenario objetivo</param>
        ''' <returns>Dataset con la relacion del escenario objetivo que cumple la condicion</returns>
        Public Function ConsultarEscenarioObjetivoPoridEscenarioObjetivo(ByVal idEscenarioObjetivo As Integer) As DsEscenarioObjetivo

            Dim dsEscenarioObjetivo As DsEscenarioObjetivo
            Dim daoEscenarioObjetivo As IDaoEscenarioObjetivo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenarioObjetivo)
            dsEscenarioObjetivo = daoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenarioObjetivo(idEscenarioObjetivo)
            Return dsEscenarioObjetivo

        End Function

        ''' <summary>
        ''' Cargar la relacion del escenario objetivo en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEscenario">Identificador del escenario</param>
        ''' <param name="idObjetivo">Identificador del objetivo</param>
        ''' <returns>Dataset con la relacion del escenario objetivo que cumple la condicion</returns>
        Public Function ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo(ByVal idEscenario As Integer, ByVal idObjetivo As Integer) As DsEscenarioObjetivo

            Dim dsEscenarioObjetivo As DsEscenarioObjetivo
            Dim daoEscenarioObjetivo As IDaoEscenarioObjetivo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenarioObjetivo)
            dsEscenarioObjetivo = daoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo(idEscenario, idObjetivo)
            Return dsEscenarioObjetivo

        End Function

        ''' <summary>
        ''' Cargar la relacion del escenario objetivo en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEscenario">Identificador del escenario</param>
        ''' <returns>Dataset con la relacion del escenario objetivo que cumple la condicion</returns>
        Public Function ConsultarEscenarioObjetivoPoridEscenario(ByVal idEscenario As Integer) As DsEscenarioObjetivo

            Dim dsEscenarioObjetivo As DsEscenarioObjetivo
            Dim daoEscenarioObjetivo As IDaoEscenarioObjetivo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenarioObjetivo)
            dsEscenarioObjetivo = daoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenario(idEscenario)
            Return dsEscenarioObjetivo

        End Function


        ''' <summary>
        ''' Eliminar la relacion del Escenario Objetivo  del modelo de fisico de datos
        ''' </summary>
        ''' <param name="id">Identificador del escenario objetivo</param>
        Public Sub EliminarEscenarioObjetivo(ByVal id As Integer)
            '--------------Codigo en BD--------------------
            Dim dao As IDaoEscenarioObjetivo = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenarioObjetivo)
            ' A link counted in any study cannot be removed. The id fills the message so the user
            ' sees which link is blocked.
            Dim cantidadRelaciones As Integer = dao.ContarEscenarioObjetivoEnEscenarioObjetivoEstudio(id)

            If (cantidadRelaciones > 0) Then
                Dim expLogicaNegocio As New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.RelacionExisteEnEstudio, id)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)

            End If


            '--------------Codigo en BD--------------------
            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                ' The delete runs in its own transaction, begun only after the usage check passes.
                dbc.BeginTran()
                dao.EliminarEscenarioObjetivo(id, dbc)
                dbc.CommitTran()
            Catch ex As Exception
                dbc.RollbackTran()
                Throw (ex)
            Finally
                dbc.Close()
            End Try

        End Sub

#End Region

    End Class

End Namespace
