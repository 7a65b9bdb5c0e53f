Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports CM = Com.Alvozo.Comunes

Namespace GestorConfiguracion
''' <summary>
''' Risk model rules: name and code are unique per company, and deletion is blocked while risk
''' categories use the model. One shared instance per process.
''' </summary>
Public Class GestorModeloRiesgo
#Region "Patron Singlenton implementado por las instancias de modelo de Riesgo"
    Private Shared instance As GestorModeloRiesgo = Nothing
    Private Sub New()
    End Sub
    Public Shared Function getInstance() As GestorModeloRiesgo
        If IsNothing(instance) Then
            instance = New GestorModeloRiesgo
        End If
        Return instance
    End Function
#End Region

    ''' <summary>
    ''' Elimina un riesgo
    ''' </summary>
    Public Sub EliminarModeloRiesgo(ByVal idModeloRiesgo As Integer)
        Dim daoRiesgo As IDaoModeloRiesgo
        daoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
        ' Counts the risk categories linked to this model. Any positive count blocks deletion
        ' before a connection is opened.
        Dim numeroDeModelosAsociados As Integer = daoRiesgo.ContarModeloRiesgoEnCategoriaRiesgo(idModeloRiesgo)
        If numeroDeModelosAsociados > 0 Then
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            ' El modelo está asociado a categorías de riesgo
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ModeloRiesgoExistenteEnCategoriaRiesgo, idModeloRiesgo)
            excepcion.agregarError(error_usr)
            Throw excepcion
        Else
            Dim dbConn As IDataBase
            dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                ' The delete runs in its own transaction, and the connection is closed on every
                ' path.
                dbConn.BeginTran()
                daoRiesgo.EliminarModeloRiesgo(idModeloRiesgo, dbConn)
                dbConn.CommitTran()
            Catch ex As Exception
                dbConn.RollbackTran()
                Throw ex
            Finally
                dbConn.Close()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Consulta toda la información del riesgo
    ''' </summary>
    ''' <param name="IdModeloRiesgo">Identificador del riesgo</param>
    Public Function CargarModeloRiesgoPorIdModelo(ByVal IdModeloRiesgo As Integer) As DsModRiesgo
        Dim daoRiesgo As IDaoModeloRiesgo
        daoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
        Return daoRiesgo.ConsultarModeloRiesgoPorIdModelo(IdModeloRiesgo)
    End Function

    ''' <summary>
    ''' Guardar la información del riesgo
    ''' </summary>
    ''' <param name="modeloRiesgo">Dataset que contiene toda la información del riesgo</param>
    Public Sub GuardarModeloRiesgo(ByVal modeloRiesgo As DsModRiesgo)
        Dim daoRiesgo As IDaoModeloRiesgo
        daoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
        Dim modRiesgoBD As DsModRiesgo ' Conjunto de datos que almacena los riesgos encontrados
        ' Se consulta riesgo por nombre
        modRiesgoBD = daoRiesgo.ConsultarModeloRiesgoPorNombreModalidadAndIdEmpresa(modeloRiesgo.TblModRiesgo(0).nombreModalidad, modeloRiesgo.TblModRiesgo(0).idEmpresa)
        If modRiesgoBD.TblModRiesgo.Count > 0 AndAlso modRiesgoBD.TblModRiesgo(0).idModRiesgo <> modeloRiesgo.TblModRiesgo(0).idModRiesgo Then  'Si ya está creado en BD y no es el mismo
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ModRiesgoExistePorConsultarModRiesgoPorNombreRiesgoAndidEmpresa, modeloRiesgo.TblModRiesgo(0).nombreModalidad)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If
        ' Se consulta el riesgo por código
        modRiesgoBD = daoRiesgo.ConsultarCategoriaPoridEmpresaAndCodigo(modeloRiesgo.TblModRiesgo(0).idEmpresa, modeloRiesgo.TblModRiesgo(0).codigo)
        If modRiesgoBD.TblModRiesgo.Count > 0 AndAlso modRiesgoBD.TblModRiesgo(0).idModRiesgo <> modeloRiesgo.TblModRiesgo(0).idModRiesgo Then
            Dim excepcion As New ExceptionLogicaNegocio
            Dim error_usr As ErrorLogicaNegocio
            error_usr = New ErrorLogicaNegocio
            error_usr.Descripcion = String.Format(My.Resources.DescripcionErrores.ModRiesgoYaExistePorCodigoAndidEmpresa, modeloRiesgo.TblModRiesgo(0).codigo)
            excepcion.agregarError(error_usr)
            Throw excepcion
        End If


        Dim dbConn As IDataBase
        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' Both checks above run before the transaction; only the save is inside it. A failure
            ' rolls back and is rethrown, and the connection is closed on every path.
            dbConn.BeginTran()
            ' Guarda el modelo de riesgo
            Dim idModelo As Long = daoRiesgo.GuardarModeloRiesgo(modeloRiesgo, dbConn)
            dbConn.CommitTran()
        Catch ex As Exception
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Consultar categorias de riesgo por un id de modelo de riesgo
    ''' </summary>
    ''' <param name="idModRiesgo">Identificador del modelo de riesgo a consultar</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>DataSet con la lista de las categorias</returns>
    Public Function ConsultarCategoriasPorModeloRiesgo(ByVal idModRiesgo As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        Dim daoRiesgo As IDaoModeloRiesgo
        daoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
        Dim dbConn As IDataBase
        Dim dscatRiesgo As DsCategoriaRiesgo
        dbConn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' This read-only query still runs in a transaction that is committed. On failure it
            ' rolls back and rethrows, so nothing is returned.
            dbConn.BeginTran()
            dscatRiesgo = daoRiesgo.ConsultarCategoriasAsociadasAModeloDeRiesgo(idModRiesgo, idEmpresa, dbConn)
            dbConn.CommitTran()
        Catch ex As Exception
            dbConn.RollbackTran()
            Throw ex
        Finally
            dbConn.Close()
        End Try
        Return dscatRiesgo

    End Function


    ''' <summary>
    ''' Consultar los modelos de riesgo
    ''' </summary>
    ''' <returns>DataSet con los modelos</returns>
    Public Function ConsultarModelos() As DsModelo
        Dim daoRiesgo As IDaoModeloRiesgo
        daoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoModeloRiesgo)
        Return daoRiesgo.ConsultarModelos()
    End Function
End Class
End Namespace
