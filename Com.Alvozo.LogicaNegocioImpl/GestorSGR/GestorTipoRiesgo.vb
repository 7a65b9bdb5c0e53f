' Manages risk types through one lazily created shared instance: saving with a check that a
' description is unique within a company, deleting only types no threat study uses, and lookups by
' id, company, or company plus description. Every operation gets its DAO from
' LocalizadorAccesoDatos. Writes get a database object from the same locator and run begin, DAO
' call, commit. On error they roll back and rethrow, and they close the connection either way.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl

Namespace GestorSGR

    Public Class GestorTipoRiesgo

        ''' <summary>
        ''' Created on the first getInstance call and returned by every later one.
        ''' </summary>
        Private Shared instance As GestorTipoRiesgo = Nothing

        ''' <summary>
        ''' Private so that instances come only from getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorTipoRiesgo
            If (IsNothing(instance)) Then
                instance = New GestorTipoRiesgo()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Only row 0 of TblTipoRiesgo is used for the uniqueness check, so an empty table fails at
        ''' index 0 before any database work.
        ''' </summary>
        Public Sub GuardarTipoRiesgo(ByVal tipoRiesgo As DsTipoRiesgo)
            Dim DaoTipoRiesgo As IDaoTipoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoRiesgo)

            'Se valida que el tipo de riesgo por descripcion sea unico en una empresa 
            Dim dsTipoRiesgoTemp As DsTipoRiesgo = DaoTipoRiesgo.ConsultarTipoRiesgoPoridEmpresaAnddescripcionTipo(tipoRiesgo.TblTipoRiesgo(0).idEmpresa, tipoRiesgo.TblTipoRiesgo(0).descripcionTipo)
            ' Example: company 5 already has "Flood" with id 3. An incoming "Flood" row with id 7
            ' matches id 3, and 3 <> 7, so it is rejected. With id 3 it is the same record being
            ' edited, so the save goes ahead.
            If (dsTipoRiesgoTemp.TblTipoRiesgo.Count > 0 AndAlso dsTipoRiesgoTemp.TblTipoRiesgo(0).idTipoRiesgo <> tipoRiesgo.TblTipoRiesgo(0).idTipoRiesgo) Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio
                er = New ErrorLogicaNegocio
                ' The error text is a resource format string filled with the rejected description.
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.TipoRiesgoExistePorDescripcion, tipoRiesgo.TblTipoRiesgo(0).descripcionTipo)
                excepcionLN.agregarError(er)
                Throw excepcionLN
            End If

            ' The lookup above runs outside this transaction; the database object is opened only
            ' for the write.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                Dim idRiesgo As Long
                idRiesgo = DaoTipoRiesgo.GuardarTipoRiesgo(tipoRiesgo, db)
                db.CommitTran()
            Catch ex As Exception
                ' A failure in the DAO call or the commit undoes the transaction; Finally closes
                ' the connection on both paths.
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' This and the next two lookups pass straight to the DAO with no database object or
        ''' transaction.
        ''' </summary>
        Public Function ConsultarTipoRiesgoPoridTipoRiesgo(idTipoRiesgo As Integer) As DsTipoRiesgo
            Dim DaoTipoRiesgo As IDaoTipoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoRiesgo)
            Return DaoTipoRiesgo.ConsultarTipoRiesgoPoridTipoRiesgo(idTipoRiesgo)
        End Function

        Public Function ConsultarTipoRiesgoPoridEmpresa(idEmpresa As Integer) As DsTipoRiesgo
            Dim DaoTipoRiesgo As IDaoTipoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoRiesgo)
            Return DaoTipoRiesgo.ConsultarTipoRiesgoPoridEmpresa(idEmpresa)
        End Function

        Public Function ConsultarTipoRiesgoPoridEmpresaAnddescripcionTipo(idEmpresa As Integer, descripcionTipo As String) As DsTipoRiesgo
            Dim DaoTipoRiesgo As IDaoTipoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoRiesgo)
            Return DaoTipoRiesgo.ConsultarTipoRiesgoPoridEmpresaAnddescripcionTipo(idEmpresa, descripcionTipo)
        End Function

        Public Sub EliminarTipoRiesgo(ByVal id As Integer)
            Dim DaoTipoRiesgo As IDaoTipoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoRiesgo)
            'Si el tipoRiesgo existe en algun estudio de amenaza, no se puede eliminar
            Dim cantidadTipoRiesgoPorEstudioAmenaza As Integer = DaoTipoRiesgo.ContarTipoRiesgoEnEstudioAmenaza(id)
            If cantidadTipoRiesgoPorEstudioAmenaza > 0 Then
                Dim excepcionLN As New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio
                er = New ErrorLogicaNegocio
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.TipoRiesgoExistenteEnEstudioAmenaza, id)
                excepcionLN.agregarError(er)
                Throw excepcionLN
            End If
            ' The same transaction pattern as GuardarTipoRiesgo, but only after the usage check
            ' has passed.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                DaoTipoRiesgo.EliminarTipoRiesgo(id, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

    End Class
End Namespace
