' Provides the business rules for geographic zones on top of the zone DAO, which is fetched from
' LocalizadorAccesoDatos on every call. Queries pass straight through to the DAO. Saving first
' checks that neither the zone's name nor its code is already used by a different zone of the same
' company, and only then writes inside a transaction. Deleting is refused while organizational
' areas still reference the zone. Rule failures are reported as an ExceptionLogicaNegocio carrying
' one ErrorLogicaNegocio, whose message comes from the error resources.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace GestorConfiguracion
#Region "Gestor Zona Geografica"

    ''' <summary>
    ''' Singleton holding no state of its own, so callers share one instance obtained through
    ''' getInstance.
    ''' </summary>
    Public Class GestorZona

#Region "Instacia del Singleton"
        ''' <summary>
        ''' Stays Nothing until the first getInstance call creates the instance.
        ''' </summary>
        Private Shared instance As GestorZona = Nothing
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Every call after the first returns the same object. The private constructor leaves this
        ''' as the only way to get an instance.
        ''' </summary>
        Public Shared Function getInstance() As GestorZona
            If IsNothing(instance) Then
                instance = New GestorZona()
            End If
            Return instance
        End Function
#End Region

        ''' <summary>
        '''  Metodo que consulta las zonas geograficas de una empresa
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarZonas(ByVal idEmpresa As Integer) As DsZonaGeografica
            'Instancia del dao
            Dim dao As IDaoZonaGeografica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoZonaGeografica), IDaoZonaGeografica)
            ' Returns the DAO's dataset unchanged, so a company with no zones gets an empty table
            ' rather than an error.
            Return dao.ConsultarZonaGeograficasPoridEmpresa(idEmpresa)
        End Function

        ''' <summary>
        '''  Metodo que se usa para cargar la zona geografica
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CargarZona(ByVal IdZona As Integer) As DsZonaGeografica
            'Instancia del dao
            Dim dao As IDaoZonaGeografica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoZonaGeografica), IDaoZonaGeografica)
            Return dao.ConsultarZonaGeograficasPoridZona(IdZona)
        End Function

        ''' <summary>
        ''' Metodo que se usa para guardar la Zona geografica
        ''' </summary>
        ''' <param name="zona"></param>
        ''' <remarks></remarks>
        Public Sub GuardarZona(ByVal zona As DsZonaGeografica)
            'Instancia del dao
            Dim dao As IDaoZonaGeografica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoZonaGeografica), IDaoZonaGeografica)
            ' Only row 0 of the dataset is read, so a caller must pass exactly one zone row. False
            ' means another zone of the same company already has this name.
            If Not ObtenerZonaPorNombre(zona) = True Then
                Dim logicaNegocio As New ExceptionLogicaNegocio()
                Dim ErrorLogicaNegocio = New ErrorLogicaNegocio()
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorZonaRepetida, zona.TblZonaGeografica(0).nombreZona)
                logicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw logicaNegocio
            End If
            ' Codes must also be unique within a company. This query runs only after the name
            ' check has passed.
            Dim lZonas As DsZonaGeografica = dao.ConsultarZonaPoridEmpresaAndCodigo(zona.TblZonaGeografica(0).idEmpresa, zona.TblZonaGeografica(0).codigo)
            If (lZonas.TblZonaGeografica.Count > 0) Then
                ' The id comparison lets an edit keep its own code. For example, saving zone 5
                ' with a code held by zone 7 throws, while zone 5 re-saving its own code passes.
                If lZonas.TblZonaGeografica(0).idZona <> zona.TblZonaGeografica(0).idZona Then
                    Dim logicaNegocioAux As New ExceptionLogicaNegocio()
                    Dim ErrorLogicaNegocioAux = New ErrorLogicaNegocio()
                    ErrorLogicaNegocioAux.Descripcion = String.Format(My.Resources.DescripcionErrores.ZonaExistePorConsultarZonaPorCodigoAndidEmpresa, _
                                                                      zona.TblZonaGeografica(0).codigo)
                    logicaNegocioAux.agregarError(ErrorLogicaNegocioAux)
                    Throw logicaNegocioAux
                End If
            End If

            ' The transaction opens only after both checks pass, so a rejected zone never opens a
            ' connection.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                Dim modificado As Integer = dao.GuardarZonaGeografica(zona, db)
                db.CommitTran()
            Catch ex As Exception
                ' Any DAO failure undoes the partial write before the exception reaches the
                ' caller.
                db.RollbackTran()
                Throw ex
            Finally
                ' Closes the connection on both success and failure.
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Metodo que se usa para eliminar zona geografica
        ''' </summary>
        ''' <param name="idZona"></param>
        ''' <remarks></remarks>
        Public Sub EliminarZonaGeografica(ByVal idZona As Integer)
            'Instancia del dao
            Dim dao As IDaoZonaGeografica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoZonaGeografica), IDaoZonaGeografica)

            ' Returns the number of organizational areas using the zone. Any nonzero count blocks
            ' the delete before a transaction is opened.
            Dim zonaEstaAsociada = dao.ContarZonaGeograficaEnAreaOrganizacional(idZona)
            If zonaEstaAsociada <> 0 Then
                Dim logicaNegocio As New ExceptionLogicaNegocio()
                Dim ErrorLogicaNegocio = New ErrorLogicaNegocio()
                ErrorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEliminacionZona, idZona)
                logicaNegocio.agregarError(ErrorLogicaNegocio)
                Throw logicaNegocio
            End If

            ' Same transaction pattern as GuardarZona: commit on success, rollback and rethrow on
            ' error, close in every case.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                dao.EliminarZonaGeografica(idZona, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex

            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' 'Metodo que se usa para obtener la zona por nombre
        ''' </summary>
        ''' <param name="zona"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ObtenerZonaPorNombre(ByVal zona As DsZonaGeografica) As Boolean
            'Instancia del dao
            Dim dao As IDaoZonaGeografica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoZonaGeografica), IDaoZonaGeografica)
            ' Returns the zones of the same company whose name matches the incoming row.
            Dim ds As DsZonaGeografica = dao.ConsultarZonaGeograficasPoridEmpresaAndnombreZona(zona.TblZonaGeografica(0).idEmpresa, zona.TblZonaGeografica(0).nombreZona)
            If (ds.TblZonaGeografica.Count > 0) Then
                ' Only the first match is compared. True means the name is free or already belongs
                ' to this same zone, as when an existing zone is edited.
                If ds.TblZonaGeografica(0).idZona <> zona.TblZonaGeografica(0).idZona Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        End Function

    End Class
#End Region
End Namespace
