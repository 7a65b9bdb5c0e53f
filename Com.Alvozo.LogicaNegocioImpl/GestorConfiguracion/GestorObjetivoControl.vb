' Business rules for control objectives. Lookups by company, by identifier, and by company plus
' description go straight to the control-objective data access object that LocalizadorAccesoDatos
' supplies. Saving and deleting first run checks that can raise ExceptionLogicaNegocio, and only
' when those pass do they write inside a database transaction. Callers reach the one shared
' instance through getInstance. Each call fetches its data access objects afresh, so that instance
' is the only state kept between calls.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos


Namespace GestorConfiguracion
    Public Class GestorObjetivoControl
        ''' <summary>
        ''' instance  de e´sta clase
        ''' </summary>
        Private Shared instance As GestorObjetivoControl = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorObjetivoControl
            If IsNothing(instance) Then
                instance = New GestorObjetivoControl
            End If
            Return instance
        End Function
        ''' <summary>
        ''' Returns the dataset the data access object builds for the company, with no filtering or
        ''' checks in this layer.
        ''' </summary>
        Public Function ConsultarObjetivosControlPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoControl
            Dim accesoObjetivoControl As IDaoObjetivoControl
            accesoObjetivoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoControl)
            Return accesoObjetivoControl.ConsultarObjetivoControlPoridEmpresa(idEmpresa)
        End Function
        Public Function ConsultarObjetivoControlPoridObjetivo(ByVal idObjetivo As Integer) As DsObjetivoControl
            Dim accesoObjetivoControl As IDaoObjetivoControl
            accesoObjetivoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoControl)
            Return accesoObjetivoControl.ConsultarObjetivoControlPoridObjetivo(idObjetivo)
        End Function
        Public Function ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl
            Dim accesoObjetivoControl As IDaoObjetivoControl
            accesoObjetivoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoControl)
            Return accesoObjetivoControl.ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo(idEmpresa, descripcionObjetivo)
        End Function
        ''' <summary>
        ''' Only the first row of TblObjetivoControl is read and validated, so the dataset must hold
        ''' at least one row or indexing row 0 fails. The result is the integer the data access
        ''' object returns from its save.
        ''' </summary>
        Public Function GuardarObjetivoControl(ByVal objetivoControl As DsObjetivoControl)
            Dim accesoObjetivioControl As IDaoObjetivoControl
            Dim valordevuelto As Integer
            accesoObjetivioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoControl)
            'validacion objetivo Existente
            Dim datosObjetivo As DsObjetivoControl
            ' Looks up any objective of the same company that already has this description, so the
            ' name stays unique within the company.
            datosObjetivo = accesoObjetivioControl.ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivoValidarNombre(objetivoControl.TblObjetivoControl(0).idEmpresa, objetivoControl.TblObjetivoControl(0).descripcionObjetivo)
            ' A match with the same idObjetivo is the record being edited and is allowed. For
            ' example, if stored objective 7 already has this description, saving objective 7
            ' passes but saving objective 9 throws. The message is formatted with detalleObjetivo,
            ' not with the description.
            If datosObjetivo.TblObjetivoControl.Count > 0 AndAlso datosObjetivo.TblObjetivoControl(0).idObjetivo <> objetivoControl.TblObjetivoControl(0).idObjetivo Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorObjetivoControlRepetido, objetivoControl.TblObjetivoControl(0).detalleObjetivo)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            'validacion codigo Existente
            If objetivoControl.TblObjetivoControl(0).codigo <> "" Then
                ' Same rule as the description check: a code already used by a different
                ' idObjetivo in the company rejects the save.
                datosObjetivo = accesoObjetivioControl.ConsultarObjetivoControlPorcodigoAndidEmpresa(objetivoControl.TblObjetivoControl(0).idEmpresa, objetivoControl.TblObjetivoControl(0).codigo)
                If objetivoControl.TblObjetivoControl(0).codigo <> "" AndAlso datosObjetivo.TblObjetivoControl.Count > 0 AndAlso datosObjetivo.TblObjetivoControl(0).idObjetivo <> objetivoControl.TblObjetivoControl(0).idObjetivo Then
                    Dim excepcion As New ExceptionLogicaNegocio
                    Dim error1 As New ErrorLogicaNegocio
                    error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoObjetivoControlRepetido, objetivoControl.TblObjetivoControl(0).codigo)
                    excepcion.agregarError(error1)
                    Throw excepcion
                End If
            End If
            Dim datos As IDataBase
            datos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' All checks have already passed before the transaction opens, so it covers only the
            ' write. Any failure rolls it back and is rethrown, and Finally closes the connection
            ' on both paths.
            Try
                datos.BeginTran()
                valordevuelto = accesoObjetivioControl.GuardarObjetivoControl(objetivoControl, datos)
                datos.CommitTran()
            Catch e As Exception
                datos.RollbackTran()
                Throw e
            Finally
                datos.Close()
            End Try
            Return valordevuelto
        End Function
        ''' <summary>
        ''' Nothing is written until the relation check below passes, so a refused deletion leaves
        ''' the objective and its user fields untouched.
        ''' </summary>
        Public Sub EliminarObjetivoControl(ByVal id As Integer, ByVal idUsuario As Integer)
            Dim accesoObjetivioControl As IDaoObjetivoControl
            Dim daoEscenarioObjetivEstudio As IDaoEscenarioObjetivoEstudio
            Dim accesoEscenarioObjetivo As IDaoEscenarioObjetivo
            accesoObjetivioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoObjetivoControl)
            daoEscenarioObjetivEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            accesoEscenarioObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivo)

            Dim datosEscenarioObjetivo As DsEscenarioObjetivo
            datosEscenarioObjetivo = accesoEscenarioObjetivo.ConsultarEscenarioObjetivoPorIdObjetivo(id)
            ' Any scenario that still references the objective blocks deletion, and the error
            ' message carries the objective's identifier.
            If datosEscenarioObjetivo.TblEscenarioObjetivo.Count > 0 Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.RelacionEscenarioObjetivoControl, id)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            ' Records the deleting user before the delete itself. This call gets no transaction
            ' object, so it runs ahead of and apart from the transaction below.
            accesoObjetivioControl.ActualizarUsuarioParaEliminacionDeObjetivoControl(id, idUsuario)
            Dim datos As IDataBase
            datos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The delete gets the transaction object. On failure it is rolled back and the
            ' exception rethrown, and the connection is always closed.
            Try
                datos.BeginTran()
                accesoObjetivioControl.EliminarObjetivoControl(id, datos)
                datos.CommitTran()
            Catch e As Exception
                datos.RollbackTran()
                Throw e
            Finally
                datos.Close()
            End Try
        End Sub
    End Class


End Namespace
