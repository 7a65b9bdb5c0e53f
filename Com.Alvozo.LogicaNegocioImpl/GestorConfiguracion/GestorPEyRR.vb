' Business rules for saving a company's existing-protection and residual-risk parameters, plus a
' pass-through read of them. Saving first checks each incoming row's protection description
' against what is already stored. When the first row carries a residual-risk description id, each
' row's residual-risk description is checked as well. A description owned by a different
' idProteccionEmpresa aborts with a business exception. Only after both checks pass are the rows
' updated in a single transaction, which is rolled back and rethrown on error.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Namespace GestorConfiguracion

    Public Class GestorPEyRR
        Private Shared instance As GestorPEyRR = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorPEyRR
            If IsNothing(instance) Then
                instance = New GestorPEyRR
            End If
            Return instance
        End Function

        Public Function ConsultarParametrosPeyRr(ByVal idEmpresa As Integer) As DsProteccionRiesgo
            Dim daoEvaluacion As IDaoEvaluacionAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionAmenazas)
            Return daoEvaluacion.ConsultarParametrosPeyRr(idEmpresa)
        End Function

        Public Sub GuardarParametrizacionProteccionExistenteRiesgoResidual(ByVal dsEvaluacionAmenazas As DsProteccionRiesgo)
            Dim daoEvaluacion As IDaoEvaluacionAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionAmenazas)

            ' i and j keep each row's position for indexed access next to the For Each variable,
            ' so row(i) and itemEvaluacionVuln refer to the same row.
            Dim i As Integer = 0
            Dim j As Integer = 0
            ' Both loops share one exception object and one error object; each loop throws on its
            ' first duplicate, so at most one error is ever added.
            Dim excepcion As New ExceptionLogicaNegocio
            Dim errorLN As New ErrorLogicaNegocio
            For Each itemEvaluacionVuln As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow In dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual
                Dim dsConsultadoProtecExistentexd As DsProteccionRiesgo = daoEvaluacion.ConsultarProteccionExistentePordescripcionProteccionAndidEmpresa(dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(i).idEmpresa, dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(i).descripcionPE)
                If dsConsultadoProtecExistentexd.TblProtExistenteRiesgoResidual.Count > 0 Then
                    ' A stored match with the same idProteccionEmpresa is the row itself being
                    ' saved again, and it passes.
                    If dsConsultadoProtecExistentexd.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa <> itemEvaluacionVuln.idProteccionEmpresa Then
                        errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorProteccionRepetida, dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(i).descripcionPE)
                        excepcion.agregarError(errorLN)
                        Throw excepcion
                    End If
                End If
                i = i + 1
            Next

            ' Row 0 decides for the whole dataset whether residual risk is validated and updated;
            ' with an empty table the first loop does nothing and this index fails before any
            ' write.
            If dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(0).idDescripcionRR <> 0 Then
                For Each itemEvaluacionVuln As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow In dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual
                    Dim dsConsultadoRiesgoResidual As DsProteccionRiesgo = daoEvaluacion.ConsultarRiesgoResidualPordescripcionRiesgoAndidEmpresa(dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(j).idEmpresa, dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(j).descripcionRR)
                    If dsConsultadoRiesgoResidual.TblProtExistenteRiesgoResidual.Count > 0 Then
                        If dsConsultadoRiesgoResidual.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa <> itemEvaluacionVuln.idProteccionEmpresa Then
                            errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRiesgoResidualRepetido, itemEvaluacionVuln.descripcionRR)
                            excepcion.agregarError(errorLN)
                            Throw excepcion
                        End If
                    End If
                    j = j + 1
                Next

            End If
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                Dim k As Integer = 0
                ' Each row of the dataset's first table gets a protection update, and also a
                ' residual-risk update when row 0 enabled it, all on the same db transaction.
                For Each item As Data.DataRow In dsEvaluacionAmenazas.Tables(0).Rows
                    daoEvaluacion.ActualizarProteccionExistente(item, db)
                    If dsEvaluacionAmenazas.TblProtExistenteRiesgoResidual(0).idDescripcionRR <> 0 Then
                        daoEvaluacion.ActualizarRiesgoResidual(item, db)
                    End If
                    k = k + 1
                Next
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
