' Manages BCP reminders (recordatorios) and the links between each reminder and the officials
' (funcionarios) it alerts, through one shared instance obtained with getInstance. Every method
' asks LocalizadorAccesoDatos for an IDaoRecordatorioBcp, and each write method also asks it for
' an IDataBase. Writes follow one sequence: BeginTran, the DAO call, then CommitTran, with
' RollbackTran and a rethrow on any exception and Close in Finally. Saving a reminder first
' rejects a duplicate of another reminder, and deleting a reminder removes its official links
' before the reminder itself.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
Public Class GestorRecordatorioBcp

#Region "Atributos"

    ''' <summary>
    ''' Created lazily by getInstance; the private constructor leaves that method as the only way to
    ''' obtain an instance.
    ''' </summary>
    Private Shared instance As GestorRecordatorioBcp = Nothing

#End Region

#Region "Constructor"

    Private Sub New()
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' The first call creates the instance, and every later call returns that same object.
    ''' </summary>
    Public Shared Function getInstance() As GestorRecordatorioBcp

        If IsNothing(instance) Then
            instance = New GestorRecordatorioBcp
        End If

        Return instance
    End Function

    ''' <summary>
    ''' Metodo que consulta un recordatorio por el identificador del mismo
    ''' </summary>
    Public Function ConsultarRecordatorioBcpPorId(idAlertaBcp As Integer) As DsRecordatorioBcp
        ' Read-only lookups like this one open no transaction and pass no IDataBase to the DAO.
        Dim DaoRecordatorioBcp As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Return DaoRecordatorioBcp.ConsultarRecordatorioBcpPorId(idAlertaBcp)

    End Function

    Public Function ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp As Integer) As DsRecordatorioBcp
        Dim DaoRecordatorioBcp As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Return DaoRecordatorioBcp.ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp)

    End Function

    Public Function GuardarRecordatorioBcp(recordatorio As DsRecordatorioBcp) As Integer
        Dim dao As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only the first row of the incoming dataset is read, so it must hold at least one row;
        ' the lookup matches on idAccionMejoramientoBcp, asuntoAlerta and mensajeAlerta together.
        Dim recordatorioRepetido = dao.ConsultarRecordatorioPorAccionAndAsuntoAndMensaje(recordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp, recordatorio.TblRecordatorioBcp(0).asuntoAlerta, recordatorio.TblRecordatorioBcp(0).mensajeAlerta)

        ' A match counts as a duplicate only when it belongs to another reminder. If the lookup
        ' returns idAlertaBcp 7 and the incoming row also has 7, the row is being saved over
        ' itself and passes. If the incoming row has 0 or 9, the save is refused.
        If (recordatorioRepetido.TblRecordatorioBcp.Count > 0 AndAlso recordatorioRepetido.TblRecordatorioBcp(0).idAlertaBcp <> recordatorio.TblRecordatorioBcp(0).idAlertaBcp) Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio

            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRecordatorioRepetido)

            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            ' Thrown before any transaction is opened, so nothing has to be rolled back here.
            Throw exceptionLogicaNegocio
        End If

        Try
            dataBase.BeginTran()
            ' The DAO's integer result is returned only after the commit succeeds.
            Dim retorno As Integer = dao.GuardarRecordatorioBcp(recordatorio, dataBase)
            dataBase.CommitTran()
            Return retorno
        Catch e As Exception
            ' Rolling back before rethrowing undoes any partial write, and Close in Finally runs
            ' on success and failure alike.
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try

    End Function

#Region "Proceso Funcionarios Alertados"
    Public Sub GuardarFuncionariosAlertados(funcionarioAlertado As DsRecordatorioBcp)
        Dim dao As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim resultado As Integer
        ' Each row carries idAlertaBcp, idFuncionario and a seleccion flag that says whether the
        ' link should exist.
        For Each Funcionario As DsRecordatorioBcp.TblRecordatorioBcpRow In funcionarioAlertado.TblRecordatorioBcp
            ' The existence count is read before this row's transaction is opened.
            resultado = dao.ConsultarExistenciaRelacionRecordatorioFuncionario(Funcionario.idAlertaBcp, Funcionario.idFuncionario)
            Try
                ' Each row gets its own transaction, so rows already committed stay saved if a
                ' later row throws.
                dataBase.BeginTran()
                ' The flag is matched against the stored state. seleccion True with a count of 0
                ' inserts the link, and seleccion False with a count above 0 deletes it. The other
                ' two combinations change nothing but still commit.
                If (Funcionario.seleccion) Then
                    If (resultado = 0) Then
                        dao.GuardarFuncionarioAlertado(Funcionario.idAlertaBcp, Funcionario.idFuncionario, dataBase)
                    End If
                ElseIf (resultado > 0) Then
                    dao.EliminarFuncionarioAlertado(Funcionario.idAlertaBcp, Funcionario.idFuncionario, dataBase)
                End If

                dataBase.CommitTran()

            Catch e As Exception
                dataBase.RollbackTran()
                Throw e
            Finally
                dataBase.Close()
            End Try
        Next

    End Sub


    ''' <summary>
    ''' Método que permite eliminar la relación de un recordatorio com un funcionario
    ''' </summary>
    ''' <param name="idFuncionario">Identificador del funcionario</param>
    ''' <param name="idAlertaBcp">Identificador del Recordatorio</param>
    Public Sub EliminarRelacionRecordatorioFuncionario(idFuncionario As Integer, idAlertaBcp As Integer)

        Dim dao As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            dataBase.BeginTran()
            ' The DAO takes the reminder id first, the reverse of this method's parameter order.
            dao.EliminarFuncionarioAlertado(idAlertaBcp, idFuncionario, dataBase)
            dataBase.CommitTran()
        Catch e As Exception
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try
    End Sub

#End Region

    Public Sub EliminarRecordatorio(idAlertaBcp As Integer)

        Dim dao As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsFuncionariosAlertados As DsRecordatorioBcp

        Try
            dataBase.BeginTran()

            ' The linked officials are fetched through the DAO's read method, which takes no
            ' IDataBase.
            dsFuncionariosAlertados = dao.ConsultarFuncionariosAlertadosPorRecordatorioBcp(idAlertaBcp)


            For Each funcionariosAlertados As DsRecordatorioBcp.TblRecordatorioBcpRow In dsFuncionariosAlertados.TblRecordatorioBcp

                ' Links are removed before the reminder so that no link is left for a deleted
                ' reminder. All the deletions share one transaction and are undone together on
                ' failure.
                dao.EliminarFuncionarioAlertado(idAlertaBcp, funcionariosAlertados.idFuncionario, dataBase)
            Next

            dao.EliminarRecordatorioBcp(idAlertaBcp, dataBase)

            dataBase.CommitTran()
        Catch e As Exception
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try

    End Sub

#End Region
End Class
End Namespace
