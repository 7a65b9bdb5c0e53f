' Reads a company's inherent-risk entries and saves their edits through the IDaoRiesgoInherente
' from LocalizadorAccesoDatos, behind one shared instance from getInstance. Saving first rejects
' any row whose description is stored for the same company under a different
' idRiesgoInherenteEmpresa. It then updates every row of the first table in one transaction that
' rolls back and rethrows on failure and always closes the handle.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.GestorConfiguracionElementosSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConfiguracion
Public Class GestorRiesgoInherente
    Private Shared instance As GestorRiesgoInherente = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorRiesgoInherente
        If IsNothing(instance) Then
            instance = New GestorRiesgoInherente
        End If
        Return instance
    End Function

    Public Function ConsultarRiesgoInherente(ByVal idEmpresa As Integer) As DsRiesgoInherente
        Dim daoRiesgoInherente As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsRiesgoInherente As DsRiesgoInherente
        dsRiesgoInherente = daoRiesgoInherente.ConsultarRiesgoInherenteporidEmpresa(idEmpresa)
        Return dsRiesgoInherente
    End Function

    ''' <summary>
    ''' Looks up entries by probability and impact value for one company, handing the DAO
    ''' probability before impact as in this signature.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(ByVal idEmpresa As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsRiesgoInherente
        Dim daoRiesgoInherente As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Return daoRiesgoInherente.ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(idEmpresa, valorProbabilidad, valorImpacto)
    End Function


    Public Sub GuardarParametrizacionRiesgoInherente(ByVal dsRiesgo As DsRiesgoInherente)
        Dim daoRiesgo As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim db As IDataBase

        Dim indice = 0
        Dim dsRiesgoI As DsRiesgoInherente
        ' indice follows the loop position, so TblRiesgoInherente(indice) is the row in drRiesgoI;
        ' the first clash throws before any database handle is taken.
        For Each drRiesgoI As DsRiesgoInherente.TblRiesgoInherenteRow In dsRiesgo.TblRiesgoInherente
            dsRiesgoI = daoRiesgo.ConsultarRiesgoInherentePordescripcionRiesgoInherenteAndidEmpresa(dsRiesgo.TblRiesgoInherente(indice).idEmpresa, dsRiesgo.TblRiesgoInherente(indice).descripcion)
            ' A stored match on the row's own idRiesgoInherenteEmpresa is allowed, so a row
            ' keeping its stored description passes.
            If dsRiesgoI.TblRiesgoInherente.Count > 0 AndAlso dsRiesgoI.TblRiesgoInherente(0).idRiesgoInherenteEmpresa <> drRiesgoI.idRiesgoInherenteEmpresa Then
                Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRiesgoInherenteRepetido, dsRiesgo.TblRiesgoInherente(indice).descripcion)
                ex.agregarError(er)
                Throw ex
            Else
                indice = indice + 1
            End If

        Next
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim indice2 = 0
            ' Tables(0) is iterated as plain DataRows; one failed update rolls back those already
            ' made in this transaction.
            For Each drR As DataRow In dsRiesgo.Tables(0).Rows
                daoRiesgo.ActualizarRiesgoInherente(drR, db)
                indice2 += 1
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
