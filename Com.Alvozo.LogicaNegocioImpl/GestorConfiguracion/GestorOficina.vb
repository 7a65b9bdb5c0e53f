' Business-layer manager for office records: each call gets the office data-access object from
' LocalizadorAccesoDatos and passes reads straight through, while writes first go through business
' rules. Saving rejects an office when its zone, area and name, or its area and code, already
' belong to a different office id. Deleting rejects an office that study-office rows still
' reference. Both writes then run the DAO call inside a transaction on a database object from the
' same locator, roll back and rethrow on any error, and close the connection in every case.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos

Namespace GestorConfiguracion

    Public Class GestorOficina
        ''' <summary>
        ''' Created on the first getInstance call and reused after that; the private constructor
        ''' leaves getInstance as the only way to get one.
        ''' </summary>
        Private Shared instance As GestorOficina = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorOficina
            If IsNothing(instance) Then
                instance = New GestorOficina
            End If
            Return instance
        End Function

        Public Function ConsultarOficinasPorIdArea(ByVal idArea As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Return daoOficina.ConsultarOficinasPoridArea(idArea)
        End Function

        Public Function GuardarOficina(ByVal oficina As DsOficina) As Integer
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)

            ' Only the first row of the incoming dataset is checked, so callers must pass at least
            ' one row; its zone, area and name are looked up.
            Dim datasetConsultadoOficina As DsOficina = daoOficina.ConsultarOficinaPoridZonaAndidAreaAndnombreOficina(oficina.TblOficina(0).idZona, _
                                                                                      oficina.TblOficina(0).idArea, oficina.TblOficina(0).nombreOficina)

            ' A match with the same idOficina is the record being edited and is allowed. For
            ' example, saving office 5 with a name that office 5 already holds passes, while a hit
            ' on office 7 throws before anything is written.
            If (datasetConsultadoOficina.TblOficina.Count > 0 AndAlso Not datasetConsultadoOficina.TblOficina(0).idOficina = oficina.TblOficina(0).idOficina) Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim errorLN As New ErrorLogicaNegocio()
                errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.OficinaExistePorConsultarOficinaPoridZonaAndidAreaAndnombreOficina, oficina.TblOficina(0).nombreOficina)
                excepcionLN.agregarError(errorLN)
                Throw excepcionLN
            End If

            ' Second uniqueness rule, reached only when the name check passed: the code must be
            ' unique within the area, with the same exemption for the office's own id.
            datasetConsultadoOficina = daoOficina.ConsultarOficinaPoridAreaAndCodigo(oficina.TblOficina(0).idArea, oficina.TblOficina(0).codigo)
            If (datasetConsultadoOficina.TblOficina.Count > 0 AndAlso Not datasetConsultadoOficina.TblOficina(0).idOficina = oficina.TblOficina(0).idOficina) Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim errorLN As New ErrorLogicaNegocio()
                errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.OficinaExistePorConsultarOficinaPorCodigoAndidArea, oficina.TblOficina(0).codigo)
                excepcionLN.agregarError(errorLN)
                Throw excepcionLN
            End If

            ' The validation reads run outside the transaction and only the write below is
            ' wrapped, so a rule failure never opens a transaction.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idOficina As Integer
            Try
                db.BeginTran()
                ' The DAO's return value becomes the method result; on failure the rollback runs
                ' and the exception propagates, so no id is returned.
                idOficina = daoOficina.GuardarOficina(oficina, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                ' Closed in Finally so the connection is released after a commit, a rollback or a
                ' failed begin.
                db.Close()
            End Try
            Return idOficina

        End Function

        Public Function ConsultarOficinaPoridOficina(ByVal idOficina As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Return daoOficina.ConsultarOficinaPoridOficina(idOficina)
        End Function

        Public Sub EliminarOficina(ByVal id As Integer)
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            ' Deletion is refused while any study-office row still references this office; the
            ' message is formatted with the numeric id.
            Dim cantidad As Integer = daoOficina.ContarOficinaEnEstudioOficina(id)
            If cantidad > 0 Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim errorLN As New ErrorLogicaNegocio()
                errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.OficinaExistenteEnEstudioOficina, id)
                excepcionLN.agregarError(errorLN)
                Throw excepcionLN
            End If

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                daoOficina.EliminarOficina(id, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        Public Function BuscarOficinaPorIdentificador(ByVal idOficina As Integer, ByVal idArea As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Return daoOficina.ConsultarOficinaPoridOficinaAndPoridArea(idOficina, idArea)
        End Function

        Public Function BuscarOficinaPorNombre(ByVal nombre As String, ByVal idArea As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)

            Return daoOficina.ConsultarOficinaPornombreOficinaAndPoridArea(nombre, idArea)
        End Function

        Public Function ConsultarOficinasRealesYFicticiasPorIdArea(ByVal idArea As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Return daoOficina.ConsultarOficinasRealesYFicticiasPorIdArea(idArea)
        End Function

        Public Function ConsultarDatosOficinaAndArea(ByVal idOficina As Integer) As DsOficina
            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Return daoOficina.ConsultarDatosOficinaAndArea(idOficina)
        End Function
    End Class
End Namespace
