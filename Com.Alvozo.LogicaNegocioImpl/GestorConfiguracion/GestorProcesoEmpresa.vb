' Business manager for a company's processes. Reads by company, id, description and for search
' pass straight to the process DAO, and one read asks the study DAO whether a process appears in a
' study. Saving rejects a description already used by another process of the same company.
' Deleting rejects a process still referenced by a study or, failing that, by an operational
' event. Each write runs inside a transaction on a database object from LocalizadorAccesoDatos, is
' rolled back and rethrown on error, and is closed afterwards.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports System
Namespace GestorConfiguracion

    Public Class GestorProcesoEmpresa
        ''' <summary>
        ''' Created on the first getInstance call and reused for every later one; the private
        ''' constructor below leaves no other way to get an instance.
        ''' </summary>
        Private Shared instance As GestorProcesoEmpresa = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorProcesoEmpresa
            If IsNothing(instance) Then
                instance = New GestorProcesoEmpresa
            End If
            Return instance
        End Function

        Public Function ConsultarProcesosPorIdEmpresa(ByVal idEmpresa As Integer) As DsProcesoEmpresa
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            Return daoProceso.ConsultarProcesosPorIdEmpresa(idEmpresa)
        End Function

        Public Sub EliminarProcesoDeEmpresa(ByVal idProcesoEmpresa As Integer)
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            ' Study references are counted first, and the event count is queried only when that
            ' count is zero, so a process used by both reports only the study error.
            Dim cantidad As Integer = daoProceso.ContarProcesoEnEstudio(idProcesoEmpresa)
            If cantidad > 0 Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim errorLN As New ErrorLogicaNegocio()
                ' The message is formatted with the numeric process id, not with its description.
                errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.EstudioTieneProceso, idProcesoEmpresa)
                excepcionLN.agregarError(errorLN)
                Throw excepcionLN
            Else
                cantidad = daoProceso.ContarProcesoEnEventoOperativo(idProcesoEmpresa)
                If cantidad > 0 Then
                    Dim excepcionLN As New ExceptionLogicaNegocio()
                    Dim errorLN As New ErrorLogicaNegocio()
                    errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.EventoTieneProceso, idProcesoEmpresa)
                    excepcionLN.agregarError(errorLN)
                    Throw excepcionLN
                End If
            End If


            ' Reached only when both counts are zero.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                daoProceso.EliminarProceso(idProcesoEmpresa, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try


        End Sub

        Public Function ConsultarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer) As DsProcesoEmpresa
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            Return daoProceso.ConsultarProcesoPorIdProcesoEmpresa(idProcesoEmpresa)
        End Function

        Public Function GuardarProceso(ByVal proceso As DsProcesoEmpresa)
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)

            ' Only row 0 of the incoming dataset is validated; its description is matched within
            ' its own company.
            Dim datasetConsultadoProceso As DsProcesoEmpresa = daoProceso.ConsultarProcesoPorDescripcionAndIdEmpresa(proceso.TblProcesoEmpresa(0).descripcionProceso, proceso.TblProcesoEmpresa(0).idEmpresa)

            ' An existing row with the same idProcesoEmpresa is the process being edited and is
            ' accepted. For example, editing process 12 without changing its description finds
            ' process 12 and passes, while a hit on process 15 throws.
            If (datasetConsultadoProceso.TblProcesoEmpresa.Count > 0 AndAlso Not datasetConsultadoProceso.TblProcesoEmpresa(0).idProcesoEmpresa = proceso.TblProcesoEmpresa(0).idProcesoEmpresa) Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim errorLN As New ErrorLogicaNegocio()
                errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorProcesoRepetido, proceso.TblProcesoEmpresa(0).descripcionProceso)
                excepcionLN.agregarError(errorLN)
                Throw excepcionLN
            End If

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idProcesoEmpresa As Integer
            Try
                db.BeginTran()
                ' The id returned by the DAO's save becomes the method's result after the commit.
                idProcesoEmpresa = daoProceso.GuardarProceso(proceso, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                ' The connection is closed on both the commit and the rollback paths.
                db.Close()
            End Try
            Return idProcesoEmpresa

        End Function

        Public Function ConsultarProcesoPorIdProcesoEmpresaParaBusqueda(ByVal idProcesoEmpresa As Integer, ByVal idEmpresa As Integer) As DsProcesoEmpresa
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            Return daoProceso.ConsultarProcesoPorIdProcesoEmpresaParaBusqueda(idProcesoEmpresa, idEmpresa)
        End Function

        Public Function ConsultarProcesoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProceso As String) As DsProcesoEmpresa
            Dim daoProceso As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            Return daoProceso.ConsultarProcesoPorDescripcion(idEmpresa, descripcionProceso)
        End Function

        ''' <summary>
        ''' Uses the study DAO rather than the process DAO and returns that DAO's dataset for this
        ''' process id as it is.
        ''' </summary>
        Public Function ConsultarSiProcesoTieneEstudioSgr(ByVal idProcesoEmpresa As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarExistenciaDeProcesoEnEstudio(idProcesoEmpresa)
        End Function

    End Class
End Namespace
