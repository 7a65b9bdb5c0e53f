' Manages macroprocesos for a company through one shared instance, and each method gets its DAO
' from LocalizadorAccesoDatos on every call. Saving first uses ObtenerMacroprocesoPorNombre to
' reject a description already used by a different macroproceso in the same company, then writes
' inside a transaction. Deleting first refuses when the DAO counts any use of the macroproceso in
' an estudio. Both writes follow the same pattern: begin a transaction, commit, roll back and
' rethrow on any exception, and close the connection in Finally. Only row 0 of an incoming dataset
' is read.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports CM = Com.Alvozo.Comunes

Namespace GestorConfiguracion
Public Class GestorMacroproceso
#Region "Patron Singlenton implementado por las instancias de macroproceso"
    Private Shared instance As GestorMacroproceso = Nothing
    ''' <summary>
    ''' The constructor is private, so callers must go through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Shared Function getInstance() As GestorMacroproceso
        ' The first call creates the instance, and every later call returns that same object.
        If IsNothing(instance) Then
            instance = New GestorMacroproceso
        End If
        Return instance
    End Function
#End Region

    Public Function ConsultarMacroprocesos(ByVal idEmpresa As Integer) As DsMacroproceso
        Dim daoMacroproceso As IDaoMacroproceso
        daoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
        Return daoMacroproceso.ConsultarMacroprocesosPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Guarda información referente a macroprocesos.
    ''' </summary>
    ''' <param name="macroproceso">Contiene la información del macroproceso.</param>
    Public Sub GuardarMacroproceso(ByVal macroproceso As DsMacroproceso)
        ' Se valida que no exista otro macroproceso con la misma descripción en la empresa
        If ObtenerMacroprocesoPorNombre(macroproceso) = False Then
            ' This runs when ObtenerMacroprocesoPorNombre returns False, meaning a different
            ' record already has this description. The message is built from the incoming
            ' description.
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorMacroprocesoRepetido, macroproceso.TblMacroproceso(0).DESCRIPCIONMACROPROCESO)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If

        Dim dbConn As IDataBase
        Dim daoMacroproceso As IDaoMacroproceso
        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        daoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
        Try
            ' The save happens only after validation. Any DAO exception rolls the transaction back
            ' and is rethrown to the caller.
            dbConn.BeginTran()
            Dim idMacroproceso As Integer = daoMacroproceso.GuardarMacroproceso(macroproceso, dbConn)
            dbConn.CommitTran()

        Catch ex As Exception
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Elimina la información referente a un macroporceso.
    ''' </summary>
    ''' <param name="IdMacroproceso">Identificador del macroproceso a eliminar.</param>
    Public Sub EliminarMacroproceso(ByVal IdMacroproceso As Integer)
        Dim daoMacroproceso As IDaoMacroproceso
        daoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
        ' Any nonzero count blocks the delete. The check runs before a connection is requested, so
        ' a refused delete opens no transaction.
        If daoMacroproceso.ContarMacroprocesoEnEstudio(IdMacroproceso) <> 0 Then
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEliminacionMacroproceso, IdMacroproceso)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If

        Dim dbConn As IDataBase
        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            dbConn.BeginTran()
            daoMacroproceso.EliminarMacroproceso(IdMacroproceso, dbConn)
            dbConn.CommitTran()
        Catch ex As Exception
            ' The rollback and rethrow leave the macroproceso in place when the DAO delete fails.
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Busca los datos de un macroporceso
    ''' </summary>
    ''' <param name="IdMacroproceso">Identificador del macroproceso</param>
    Public Function CargarMacroproceso(ByVal IdMacroproceso As Integer) As DsMacroproceso
        Dim daoMacroproceso As IDaoMacroproceso
        daoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
        Return daoMacroproceso.ConsultarMacroprocesosPoridMacroproceso(IdMacroproceso)
    End Function

    ''' <summary>
    ''' Busca datos de un macroproceso
    ''' </summary>
    ''' <param name="macroproceso">Macroproceso con la descripción y la empresa a buscar</param>
    Private Function ObtenerMacroprocesoPorNombre(ByVal macroproceso As DsMacroproceso) As Boolean
        Dim daoMacroproceso As IDaoMacroproceso
        daoMacroproceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMacroproceso)
        ' The lookup uses IDEMPRESA and DESCRIPCIONMACROPROCESO from row 0 of the incoming
        ' dataset, and only the first match is compared.
        Dim datoBaseDeDatos As DsMacroproceso = daoMacroproceso.ConsultarMacroprocesosPoridEmpresaAnddescripcionMacroproceso(macroproceso.TblMacroproceso(0).IDEMPRESA, macroproceso.TblMacroproceso(0).DESCRIPCIONMACROPROCESO)
        If datoBaseDeDatos.TblMacroproceso.Count > 0 Then
            ' A match with another id means a duplicate. For example, editing id 5 when the
            ' database returns id 7 gives False, while a returned id 5 is the same record being
            ' edited and gives True.
            If datoBaseDeDatos.TblMacroproceso(0).IDMACROPROCESO <> macroproceso.TblMacroproceso(0).IDMACROPROCESO Then
                Return False
            Else
                Return True
            End If
        Else
            ' No record with this description exists in the company, so the name is free.
            Return True
        End If

    End Function

End Class
End Namespace
