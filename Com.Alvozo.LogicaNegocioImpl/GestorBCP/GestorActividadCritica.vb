Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Namespace GestorBCP
    ''' <summary>
    ''' Clase que gestoriza los servicios de negocio relacionados con las actividad clave
    ''' </summary>
    Public Class GestorActividadCritica

#Region "Campos"
        ''' <summary>
        ''' Holds the one shared instance; it stays Nothing until the first getInstance call creates
        ''' it.
        ''' </summary>
        Private Shared instance As GestorActividadCritica = Nothing
#End Region

#Region "Métodos"

        ''' <summary>
        ''' Private, so the only way to get a manager is through getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Metodo que obtiene la instancia del GestorActividadCritica
        ''' </summary>
        ''' <returns>Retorna la instancia del GestorActividadCritica</returns>
        Public Shared Function getInstance() As GestorActividadCritica
            ' Created on the first call; every later call returns that same object.
            If (IsNothing(GestorActividadCritica.instance)) Then
                GestorActividadCritica.instance = New GestorActividadCritica
            End If
            Return GestorActividadCritica.instance
        End Function

        ''' <summary>
        ''' Método que consulta las actividades claves de la empresa 
        ''' </summary>
        ''' <param name="idEmpresa">Variable tipo Integer que representa el id de la empresa </param>
        ''' <returns> Retorna  tabla con las Actividades clave de la empresa </returns>
        Public Function ConsultarActividadesCriticasPorEmpresa(ByVal idEmpresa As Integer) As DsActividadCritica
            ' Read methods open no transaction. Each one resolves the data-access service and
            ' returns its dataset unchanged.
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarActividadesCriticasPorEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Método que consulta las actividades claves de la empresa por el identificador de actividad
        ''' </summary>
        ''' <param name="idActividadCritica">Variable tipo Integer que representa el identificador de la actividad </param>
        ''' <param name="idEmpresa"> Variable tipo Integer que representa el id de la empresa </param>
        ''' <returns> Retorna  tabla con las Actividades clave de la empresa </returns>
        Public Function ConsultarActividadCriticaPorIdentificadorParaBusqueda(ByVal idActividadCritica As Integer, ByVal idEmpresa As Integer) As DsActividadCritica
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarActividadCriticaPorIdentificadorParaBusqueda(idActividadCritica, idEmpresa)
        End Function

        ''' <summary>
        ''' Método que consulta las actividades claves de la empresa por descripción de la actividad
        ''' </summary>
        ''' <param name="descripcionActividad">Variable tipo String que representa descripción de la actividad </param>
        ''' <param name="idEmpresa">Variable tipo Integer que representa el id de la empresa </param>
        ''' <returns> Retorna  tabla con las Actividades clave de la empresa </returns>
        Public Function ConsultarActividadCriticaPorDescripcionParaBusqueda(ByVal descripcionActividad As String, ByVal idEmpresa As Integer) As DsActividadCritica
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarActividadCriticaPorDescripcionParaBusqueda(descripcionActividad, idEmpresa)
        End Function

        ''' <summary>
        ''' Método que consulta las actividades por medio del identificador 
        ''' </summary>
        ''' <param name="idActividadCritica">Variable tipo Integer que representa identificador de la actividad </param>
        ''' <returns> Retorna  tabla con la Actividad clave encontrada </returns>
        Public Function ConsultarActividadCriticaPorId(ByVal idActividadCritica As Integer) As DsActividadCritica
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarActividadCriticaPorId(idActividadCritica)
        End Function

        ''' <summary>
        ''' Método que realiza la guarda de la actividad critica
        ''' </summary>
        ''' <param name="actividad">La actividad critica a guardar</param>
        Public Function GuardarActividadCritica(ByVal actividad As DsActividadCritica)

            ' The duplicate check reads only the first row of the dataset. The method is declared
            ' without a return type, so the Integer id it returns comes back typed as Object.
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)

            ' Se hace validaciones adicionales

            ' Si hay una actividad de la misma empresa con el mismo nombre se debe mostrar
            ' un error
            Dim ds As DsActividadCritica = daoActividadCritica.ConsultarActividadPorNombreAndIdEmpresaParaGuardarActividad( _
                                                        actividad.TblActividadCritica(0).idEmpresa, _
                                                        actividad.TblActividadCritica(0).descripcionActividad)

            ' A match whose id equals the incoming one is the same activity being saved again, so
            ' it is accepted. For example, if activity 12 already has this name, saving 12 again
            ' succeeds, while saving 15 with that name throws. Only the first row of the lookup is
            ' compared.
            If (ds.TblActividadCritica.Count > 0 AndAlso ds.TblActividadCritica(0).idActividadCritica <> actividad.TblActividadCritica(0).idActividadCritica) Then
                Dim exc As ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                Dim err As ErrorLogicaNegocio = New ErrorLogicaNegocio

                ' The message template receives the rejected name as its first argument.
                err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorActividadRepetida, actividad.TblActividadCritica(0).descripcionActividad)

                exc.agregarError(err)

                ' Thrown before the database service is obtained and before any transaction
                ' starts, so there is nothing to roll back.
                Throw exc
            End If

            ' The name check above runs outside this transaction.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()

                Dim idActividad As Integer = daoActividadCritica.GuardarActividad(actividad, db)

                ' The commit happens before the Return; Finally still closes the connection after
                ' the id is handed back.
                db.CommitTran()
                Return idActividad

            Catch ex As Exception
                ' Any failure in the save rolls back the whole transaction, and the exception is
                ' raised again to the caller.
                db.RollbackTran()
                Throw ex
            Finally
                ' Runs after both commit and rollback, so the connection is closed on either path.
                db.Close()
            End Try

        End Function

        ''' <summary>
        ''' metodo que consulta las areas asociadas a la actividad clave
        ''' </summary>
        ''' <param name="idActividadCritica">identificador de la actividad clave </param>
        Public Function ConsultarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer) As DsActividadArea
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarAreasAsociadasAActividadClave(idActividadCritica)
        End Function

        ''' <summary>
        ''' Metodo que consulta las areas de la empresa que no estan asociadas a la actividad
        ''' </summary>
        ''' <param name="idEmpresa"> identificador de la empresa </param>
        ''' <param name="idActividadCritica"> identificador de la actividad </param>
        Public Function ConsultarAreasDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsAreaOrganizacional
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarAreasDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)
        End Function

        ''' <summary>
        ''' Metodo que establece la relacion actividad clave y area
        ''' </summary>
        ''' <param name="idArea"> identificador de la area </param>
        ''' <param name="idActividadCritica"> identificador de la actividad clave </param>
        Public Sub EstablecerRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer)
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            ' The link runs in its own transaction even though it is a single DAO call, and the
            ' open db is passed so the DAO works inside it.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()

                daoActividadCritica.EstablecerRelacionActividadClaveArea(idArea, idActividadCritica, db)

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' metodo que elimina la relacion de actividad y area
        ''' </summary>
        ''' <param name="idArea"> identificador de la area </param>
        ''' <param name="idActividadCritica"> identificador de la actividad </param>
        Public Sub EliminarRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer)
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            ' Same transaction pattern as creating the link: the DAO receives the open db, and any
            ' failure rolls back and is raised again.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()

                daoActividadCritica.EliminarRelacionActividadClaveArea(idArea, idActividadCritica, db)

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Metodo que consulta los datos de la actividad asociada al plan de mejoramiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoBcp"> identificador del plan de mejoramiento</param>
        ''' <returns> la actividad asociada al plan</returns>
        Public Function ConsultarDatosActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer) As DsActividadCritica
            Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
            Return daoActividadCritica.ConsultarDatosActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp)
        End Function

#End Region
    End Class
End Namespace
