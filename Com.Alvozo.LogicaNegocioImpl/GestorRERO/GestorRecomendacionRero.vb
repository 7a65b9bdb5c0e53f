' Reads and saves the recommendations attached to an operative event, both carried in a
' DsEventoOperativo dataset. The read passes straight to the DAO. The save runs in a transaction
' on an IDataBase from LocalizadorAccesoDatos, which is rolled back and rethrown on failure and
' always closed.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO

Namespace GestorRERO
    Public Class GestorRecomendacionRero
        Private Shared instance As GestorRecomendacionRero = Nothing

        Private Sub New()

        End Sub
        Public Shared Function getInstance() As GestorRecomendacionRero

            If IsNothing(instance) Then
                instance = New GestorRecomendacionRero()
            End If

            Return instance
        End Function
        Public Function ConsultarRecomendacionesPorIdEvento(idEventoOperativo As Integer) As DsEventoOperativo
            Dim daoRecomendacionRero As IDaoRecomendacionRero = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecomendacionRero)
            Return daoRecomendacionRero.ConsultarRecomendacionesPorIdEventoOperativo(idEventoOperativo)
        End Function

        ''' <summary>
        ''' Runs no business checks before writing; the whole dataset goes to the DAO in one
        ''' transaction, which is rolled back if the save throws.
        ''' </summary>
        Public Sub GuardarRecomendacion(recomendacion As DsEventoOperativo)
            Dim daoRecomendacionRero As IDaoRecomendacionRero = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecomendacionRero)
            Dim dtb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dtb.BeginTran()
                daoRecomendacionRero.GuardarRecomendacion(recomendacion, dtb)
                dtb.CommitTran()
            Catch ex As Exception
                dtb.RollbackTran()
                Throw ex
            Finally
                dtb.Close()
            End Try
        End Sub
    End Class
End Namespace
