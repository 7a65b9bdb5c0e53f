' Reads and saves the aspects impacted by a threat study, getting each DAO and the database handle
' from LocalizadorAccesoDatos. GuardarAspectosImpactadosPorAmenaza applies all row changes inside
' one transaction on a shared IDataBase. Selected rows are saved and deselected rows that already
' have an id are deleted. The parent study is then marked as not finished, so row edits and the
' status change commit or roll back together.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace GestorSGR
    Public Class GestorFactorImpactadoEstudioAmenaza
        ''' <summary>
        ''' Holds the one shared instance, created on the first getInstance call.
        ''' </summary>
        Private Shared instance As GestorFactorImpactadoEstudioAmenaza = Nothing

        ''' <summary>
        ''' The constructor is private, so instances come only from getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorFactorImpactadoEstudioAmenaza
            If IsNothing(instance) Then
                instance = New GestorFactorImpactadoEstudioAmenaza()
            End If
            Return instance
        End Function

        Public Function ConsultarAspectosImpactadosPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, idMonitoreo As Integer) As DsFactorImpactadoEstudioAmenaza
            Dim dao As IDaoFactorImpactadoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFactorImpactadoEstudioAmenaza)
            Return dao.ConsultarAspectosImpactadosPorIdEstudioAmenaza(idEstudioAmenaza, idEmpresa, idMonitoreo)
        End Function

        Public Sub GuardarAspectosImpactadosPorAmenaza(ByVal dsAspectoAmenaza As DsFactorImpactadoEstudioAmenaza)
            Dim dao As IDaoFactorImpactadoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFactorImpactadoEstudioAmenaza)
            Dim daoEstudio As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
            Dim instanceDao As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                bd.BeginTran()
                For Each camposPorModificar As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow In dsAspectoAmenaza.TblFactorImpactadoEstudioAmenaza.Rows
                    If camposPorModificar.seleccionado = True Then
                        dao.GuardarAspectosImpactadosPorAmenaza(camposPorModificar, bd)
                    ElseIf Not camposPorModificar.seleccionado AndAlso Not camposPorModificar.idFactorImpactadoEstudioAmenaza = Nothing Then
                        dao.EliminarAspectosImpactadosPorAmenaza(camposPorModificar.idFactorImpactadoEstudioAmenaza, bd)
                    End If
                Next
                ' The study is found from the first row's idEstudioAmenaza through the same bd, so
                ' the read is part of the open transaction. Its idEstudio is then set to not
                ' finished. An empty table skips this step and commits nothing.
                If (dsAspectoAmenaza.TblFactorImpactadoEstudioAmenaza.Count > 0) Then
                    Dim dsEstudio As DsEstudioAmenaza = daoEstudio.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(dsAspectoAmenaza.TblFactorImpactadoEstudioAmenaza(0).idEstudioAmenaza, bd)
                    instanceDao.ActualizarEstudioTerminado(dsEstudio.TblEstudioAmenaza(0).idEstudio, False, bd)
                End If
                bd.CommitTran()
            Catch ex As Exception
                ' A failure in any save, delete or status update rolls back every change. The
                ' exception is then rethrown, and Finally closes bd on both paths.
                bd.RollbackTran()
                Throw ex
            Finally
                bd.Close()
            End Try
        End Sub
    End Class
End Namespace
