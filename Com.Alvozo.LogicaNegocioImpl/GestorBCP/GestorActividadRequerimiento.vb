' Business logic that reads and changes the links between a key activity and BCP requirements,
' resolving its data-access objects from LocalizadorAccesoDatos on every call. Query methods hand
' their arguments straight to the activity DAO and return its dataset. Methods that change data
' also obtain an IDataBase, start a transaction, pass that connection to the DAO, and commit. On
' any exception they roll back and rethrow, and they close the connection in every case. Callers
' reach one lazily created shared instance through getInstance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
    Public Class GestorActividadRequerimiento

#Region "Campos"

        ''' <summary>
        ''' Holds the single shared instance; it stays Nothing until the first getInstance call.
        ''' </summary>
        Private Shared instance As GestorActividadRequerimiento = Nothing

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Private so the only way to get an object is through getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region "Metodos"

        ''' <summary>
        ''' The first call creates the instance, and every later call returns that same object.
        ''' </summary>
        Public Shared Function getInstance() As GestorActividadRequerimiento
            If IsNothing(instance) Then
                instance = New GestorActividadRequerimiento
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Unlike the methods that change data, this passes no IDataBase and opens no transaction.
        ''' </summary>
        Public Function ConsultarRequerimientosAsociadosAActividadClave(ByVal idActividadCritica As Integer) As DsRequerimientoBcp
            Dim dao As IDaoActividadCritica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica), IDaoActividadCritica)
            Return dao.ConsultarRequerimientosAsociadosAActividadClave(idActividadCritica)
        End Function

        Public Sub EliminarRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer)
            Dim dao As IDaoActividadCritica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica), IDaoActividadCritica)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                ' The transaction starts before the DAO call so the removal runs inside it and can
                ' be undone.
                db.BeginTran()
                dao.EliminarRelacionActividadClaveRequerimiento(idRequerimientoBcp, idActividadCritica, db)
                db.CommitTran()
            Catch ex As Exception
                ' Any failure undoes the work and then rethrows, so the caller still receives the
                ' exception.
                db.RollbackTran()
                Throw ex
            Finally
                ' Runs after either commit or rollback, so the connection is closed on success and
                ' on failure.
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Read-only like the other query, with no transaction and no IDataBase argument.
        ''' </summary>
        Public Function ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
            Dim dao As IDaoActividadCritica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica), IDaoActividadCritica)
            Return dao.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)
        End Function

        ''' <summary>
        ''' Follows the same begin, commit, rollback and close sequence as
        ''' EliminarRelacionActividadClaveRequerimiento, with the DAO call as the one transactional
        ''' step.
        ''' </summary>
        Public Sub EstablecerRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer)
            Dim dao As IDaoActividadCritica = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica), IDaoActividadCritica)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                db.BeginTran()
                dao.EstablecerRelacionActividadClaveRequerimiento(idRequerimientoBcp, idActividadCritica, db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

#End Region

    End Class
End Namespace
