Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion


    ''' <summary>
    ''' Business rules for risk scenarios. A save is refused when another scenario of the same
    ''' company and type has the same description. A delete is refused while the scenario is used in
    ''' a study or linked to an objective. Only one instance exists, reached through getInstance.
    ''' </summary>
    Public Class GestorEscenario

#Region "Atributos"
        ''' <summary>
        ''' Instancia de la clase.
        ''' </summary>
        Private Shared instance As GestorEscenario = Nothing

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
        ''' Retorna la unica instancia de la clase <see cref="GestorEscenario"></see>
        ''' </summary>
        ''' <returns>Instancia de la clase.</returns>
        Public Shared Function getInstance() As GestorEscenario
            ' The instance is built on the first call, and the same object is returned from then
            ' on.
            If IsNothing(instance) Then
                instance = New GestorEscenario()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Crea o actualiza escenario en el modelo fisico de datos
        ''' </summary>
        ''' <param name="escenario">Objeto de negocio DsEscenario</param>
        Public Sub GuardarEscenario(ByVal escenario As DsEscenario)

            Dim expLogicaNegocio As ExceptionLogicaNegocio
            Dim errorLogicaNegocio As ErrorLogicaNegocio
            '---------------Codigo------------------
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)

            '--verifica si existe escenario
            Dim dsEscenario As DsEscenario

            ' Only the first row of TblEscenario is read, so the caller must pass a dataset with
            ' at least one row. An empty table makes this index fail before any database work. The
            ' lookup key is company, description and type, so the same description under another
            ' type or company is accepted.
            dsEscenario = daoEscenario.ConsultarEscenarioPoridEmpresaAnddescripcionEscenarioAndidTipoEscenario(escenario.TblEscenario(0).idEmpresa, escenario.TblEscenario(0).descripcionEscenario, escenario.TblEscenario(0).idTipoEscenario)

            ' A match carrying the same idEscenario is the record being edited, not a duplicate.
            ' For example, resaving scenario 7 with its own description finds row 7 and goes on,
            ' while a match on scenario 9 stops the save.
            If ((dsEscenario.TblEscenario.Count > 0) AndAlso (dsEscenario.TblEscenario(0).idEscenario <> escenario.TblEscenario(0).idEscenario)) Then
                expLogicaNegocio = New ExceptionLogicaNegocio
                errorLogicaNegocio = New ErrorLogicaNegocio()
                ' The repeated description fills the placeholder of the resource message, so the
                ' user sees which name clashes.
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EscenarioExistePorDescripcionEscenario, escenario.TblEscenario(0).descripcionEscenario)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)
            End If

            ' The connection is requested only after validation, so a rejected save never opens a
            ' transaction.
            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                ' The DAO receives dbc, so its writes belong to this transaction and are undone
                ' together on failure.
                dbc.BeginTran()

                Dim idEscenario As Long
                'Se guarda escenario
                idEscenario = daoEscenario.GuardarEscenario(escenario, dbc)

                dbc.CommitTran()

            Catch ex As Exception
                ' Roll back first, then rethrow the same exception so the caller still learns of
                ' the failure. The Finally block closes the connection on success and on error
                ' alike.
                dbc.RollbackTran()
                Throw (ex)
            Finally
                dbc.Close()
            End Try


        End Sub

        ''' <summary>
        ''' Cargar escenario 
        ''' </summary>
        ''' <param name="idEscenario">Id del escenario</param>
        ''' <returns>Dataset con los escenarios que cumplen la condicion</returns>
        Public Function ConsultarEscenarioPoridEscenario(ByVal idEscenario As Integer) As DsEscenario
            ' Queries read directly through the DAO with no transaction and no validation. The
            ' lookup methods below follow the same pattern.
            Dim dsEscenario As DsEscenario
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            dsEscenario = daoEscenario.ConsultarEscenarioPoridEscenario(idEscenario)
            Return dsEscenario
        End Function

        ''' <summary>
        ''' Cargar las escenarios en registrados para una empresa en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Dataset con las escenarios que cumplen la condicion</returns>
        Public Function ConsultarEscenarioPoridEmpresa(ByVal idEmpresa As Integer) As DsEscenario

            Dim dsEscenario As DsEscenario
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            dsEscenario = daoEscenario.ConsultarEscenarioPoridEmpresa(idEmpresa)
            Return dsEscenario

        End Function

        ''' <summary>
        ''' Cargar las escenarios en registrados para una empresa en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Dataset con las escenarios que cumplen la condicion</returns>
        Public Function ConsultarEscenarioPoridEmpresaAnddescripcionEscenarioAndidTipoEscenario(ByVal idEmpresa As Integer, ByVal descripcionEscenario As String, ByVal idTipoEscenario As Integer) As DsEscenario

            Dim dsEscenario As DsEscenario
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            dsEscenario = daoEscenario.ConsultarEscenarioPoridEmpresaAnddescripcionEscenarioAndidTipoEscenario(idEmpresa, descripcionEscenario, idTipoEscenario)
            Return dsEscenario

        End Function

        ''' <summary>
        ''' Cargar las escenarios en registrados para una empresa en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Dataset con las escenarios que cumplen la condicion</returns>
        Public Function ConsultarEscenarioPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsEscenario

            Dim dsEscenario As DsEscenario
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            dsEscenario = daoEscenario.ConsultarEscenarioPoridEmpresaAndcodigo(idEmpresa, codigo)
            Return dsEscenario

        End Function

        ''' <summary>
        ''' Cargar las escenarios en registrados para una empresa en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Dataset con las escenarios que cumplen la condicion</returns>
        Public Function ConsultarEscenarioPoridTipoEscenarioAndidEmpresa(ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer) As DsEscenario

            Dim dsEscenario As DsEscenario
            Dim daoEscenario As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            dsEscenario = daoEscenario.ConsultarEscenarioPoridTipoEscenarioAndidEmpresa(idTipoEscenario, idEmpresa)
            Return dsEscenario

        End Function

        ''' <summary>
        ''' Eliminar escenarios  del modelo de fisico de datos
        ''' </summary>
        ''' <param name="id">Identificador del escenario</param>
        Public Sub EliminarEscenario(ByVal id As Integer)
            '--------------Codigo en BD--------------------
            Dim dao As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            ' Both usage counts are checked before anything is deleted. The study check runs
            ' first, so when the scenario is used in both places only the study error is reported.
            ' Each exception holds a single error.
            Dim cantidadRelaciones As Integer = dao.ContarEscenarioEnEstudioEscenario(id)

            If (cantidadRelaciones > 0) Then
                Dim expLogicaNegocio As New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EscenarioExistenteEnEstudioEscenario, id)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)

            End If

            cantidadRelaciones = dao.ContarEscenarioEnEscenarioObjetivo(id)
            If (cantidadRelaciones > 0) Then
                Dim expLogicaNegocio As New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EscenarioExistenteEnEscenarioObjetivo, id)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)

            End If


            '--------------Codigo en BD--------------------
            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                ' The delete runs in its own transaction, begun only after both usage checks pass.
                dbc.BeginTran()
                dao.EliminarEscenario(id, dbc)
                dbc.CommitTran()
            Catch ex As Exception
                dbc.RollbackTran()
                Throw (ex)
            Finally
                dbc.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Buscar Escenarios por descripcion  en el modelo fisico de datos
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="descripcion">Descripcion del escenario a buscar</param>
        ''' <returns>Dataset con los Escenarios que cumplen la condicion</returns>
        Public Function BuscarEscenarioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String, ByVal idTipoEscenario As Integer) As DsEscenario
            Dim dao As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            Return dao.BuscarEscenarioPorDescripcion(idEmpresa, descripcion, idTipoEscenario)
        End Function

        ''' <summary>
        ''' Buscar relaciones por identificador
        ''' </summary>
        ''' <param name="idEscenario">Identificador del escenario a buscar</param>
        ''' <returns>Dataset con los Escenarios que cumplen la condicion</returns>
        Public Function BuscarEscenarioPorIdentificador(ByVal idEscenario As Integer, ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenario
            Dim dao As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            Return dao.BuscarEscenarioPorIdentificador(idEscenario, idEmpresa, idTipoEscenario)
        End Function

        Public Function ConsultarEscenariosPorProceso(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer, ByVal idEstudio As Integer) As DsEscenario
            Dim dao As IDaoEscenario = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEscenario)
            Return dao.ConsultarEscenariosPorProceso(IdTipoEscenario, IdEmpresa, idEstudio)
        End Function


#End Region

    End Class

End Namespace
