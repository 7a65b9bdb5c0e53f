' Business-layer manager for security incidents tied to a threat study, run as a lazily created
' singleton with no state. Lookups forward their arguments to IDaoIncidenteSeguridad, resolved
' from LocalizadorAccesoDatos on each call, and return its dataset. Saving first refuses a
' description already used by a different incident of the same study, then writes inside a
' transaction on an IDataBase from the locator. Deletion follows the same sequence: begin, commit,
' roll back and rethrow on error, close in Finally.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Comunes.Excepciones
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Excepciones


Namespace GestorSGR
    Public Class GestorIncidenteSeguridad
        Private Shared instance As GestorIncidenteSeguridad = Nothing

        Private Sub New()
        End Sub


        ''' <summary>
        ''' Returns the single instance, creating it on the first call.
        ''' </summary>
        Public Shared Function getInstance() As GestorIncidenteSeguridad
            If IsNothing(instance) Then
                instance = New GestorIncidenteSeguridad()
            End If
            Return instance
        End Function


        'Guarda los datos del IncidenteSeguridad en la base de datos
        Public Sub GuardarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad)
            Dim daoIncidenteSeguridad As IDaoIncidenteSeguridad
            daoIncidenteSeguridad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoIncidenteSeguridad)

            ' Only row 0 of the input is checked, and duplicates are scoped to the pair of
            ' description and idEstudioAmenaza. Example: study 4 has incident id 9 described as X.
            ' Saving id 9 with X passes as an edit, and saving id 12 with X throws the
            ' IncidenteSeguridadExistePorDescripcion message. X under study 5 is not compared with
            ' study 4.
            Dim dsIncidenteSeguridad As DsIncidenteSeguridad = daoIncidenteSeguridad.ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza(incidenteSeguridad.TblIncidenteSeguridad(0).descripcionIncidente, incidenteSeguridad.TblIncidenteSeguridad(0).idEstudioAmenaza)
            If dsIncidenteSeguridad.TblIncidenteSeguridad.Count > 0 AndAlso dsIncidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad <> incidenteSeguridad.TblIncidenteSeguridad(0).idIncidenteSeguridad Then

                Dim excepcion As New ExceptionLogicaNegocio()
                Dim error1 As New ErrorLogicaNegocio()
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.IncidenteSeguridadExistePorDescripcion, incidenteSeguridad.TblIncidenteSeguridad(0).descripcionIncidente)
                excepcion.agregarError(error1)
                Throw excepcion
            Else
                Dim dataBase As IDataBase
                dataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
                Try
                    dataBase.BeginTran()

                    Dim codigo As Long
                    codigo = daoIncidenteSeguridad.GuardarIncidenteSeguridad(incidenteSeguridad, dataBase)

                    dataBase.CommitTran()
                Catch ex As Exception
                    dataBase.RollbackTran()
                    Throw ex
                Finally
                    ' Close runs after the commit or the rollback alike, including when the
                    ' exception is rethrown.
                    dataBase.Close()
                End Try
            End If

        End Sub

        Public Function ConsultarIncidenteSeguridadPoridIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) As DsIncidenteSeguridad
            Dim daoIncidenteSeguridad As IDaoIncidenteSeguridad
            daoIncidenteSeguridad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoIncidenteSeguridad)
            Dim dsIncidenteSeguridad As DsIncidenteSeguridad
            dsIncidenteSeguridad = daoIncidenteSeguridad.ConsultarIncidenteSeguridadPoridIncidenteSeguridad(idIncidenteSeguridad)
            Return dsIncidenteSeguridad
        End Function

        Public Function ConsultarIncidenteSeguridadPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad
            Dim daoIncidenteSeguridad As IDaoIncidenteSeguridad
            daoIncidenteSeguridad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoIncidenteSeguridad)
            Dim dsIncidenteSeguridad As DsIncidenteSeguridad
            dsIncidenteSeguridad = daoIncidenteSeguridad.ConsultarIncidenteSeguridadPoridEstudioAmenaza(idEstudioAmenaza)
            Return dsIncidenteSeguridad
        End Function

        ''' <summary>
        ''' Runs the same DAO query that GuardarIncidenteSeguridad uses for its duplicate check.
        ''' </summary>
        Public Function ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza(ByVal descripcionIncidente As String, ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad
            Dim daoIncidenteSeguridad As IDaoIncidenteSeguridad
            daoIncidenteSeguridad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoIncidenteSeguridad)
            Dim dsIncidenteSeguridad As DsIncidenteSeguridad
            dsIncidenteSeguridad = daoIncidenteSeguridad.ConsultarIncidenteSeguridadPordescripcionIncidenteAndidEstudioAmenaza(descripcionIncidente, idEstudioAmenaza)
            Return dsIncidenteSeguridad
        End Function


        'Elimina el IncidenteSeguridad
        Public Sub EliminarIncidenteSeguridad(ByVal id As Integer)
            ' Deletes one incident by id inside its own transaction; any DAO exception rolls it
            ' back and is rethrown, and the handle is closed either way.
            Dim daoIncidenteSeguridad As IDaoIncidenteSeguridad
            daoIncidenteSeguridad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoIncidenteSeguridad)
            Dim dataBase As IDataBase
            dataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                dataBase.BeginTran()
                daoIncidenteSeguridad.EliminarIncidenteSeguridad(id, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

    End Class
End Namespace
