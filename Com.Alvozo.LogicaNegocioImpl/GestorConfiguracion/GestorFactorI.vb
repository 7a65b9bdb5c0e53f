' Impacted-factor management is handled by a single shared manager that passes each request to a
' data-access object obtained from the service locator. Read methods return that object's result
' unchanged. Save and delete first run a business check outside any transaction and throw an
' ExceptionLogicaNegocio if it fails. Only after the check passes does the method open a
' transaction on a database connection from the same locator, call the data-access object with it,
' and commit, rolling back on failure.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion

    Public Class GestorFactorI

#Region "Atributos"
        ''' <summary>
        ''' Instancia de la clase.
        ''' </summary>
        Private Shared instance As GestorFactorI = Nothing

#End Region

#Region "Constructores"

        ''' <summary>
        ''' Constructor privado
        ''' </summary>
        Private Sub New()

        End Sub

#End Region

#Region "Metodos"

        ''' <summary>
        ''' Retorna la unica instancia de la clase <see cref="GestorFactorI"></see>
        ''' </summary>
        ''' <returns>Instancia de la clase.</returns>
        Public Shared Function getInstance() As GestorFactorI
            ' The instance is created on the first call and the same object is returned on every
            ' later call.
            If IsNothing(instance) Then
                instance = New GestorFactorI()
            End If
            Return instance
        End Function


        Public Function ConsultarFactorI(ByVal idEmpresa As Integer) As DataSet
            Dim daoFactorI As IDaoFactorI = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFactorI)
            Return daoFactorI.ConsultarFactorI(idEmpresa)

        End Function

        Public Sub GuardarFactorI(ByVal factorI As DsFactorImpactado)
            Dim daoFactorI As IDaoFactorI = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFactorI)

            '--verifica que no exista el factorI con el mismo nombre
            Dim dsFactorI As DsFactorImpactado

            ' Only row 0 of the incoming dataset is read, so the caller must supply at least one
            ' row in TblFactorImpactado or the index fails.
            dsFactorI = daoFactorI.ConsultarFactorPornombreFactorIAndidEmpresa(factorI.TblFactorImpactado(0).idEmpresa, factorI.TblFactorImpactado(0).nombreFactorI)

            ' A name match blocks the save only when it belongs to a different record. For
            ' example, if the lookup returns a row with idFactorI 5 and the incoming row also has
            ' 5, this is an update and is allowed. If the lookup returns 8 for an incoming 5, the
            ' save throws. An empty lookup means a new name and is allowed.
            If ((dsFactorI.TblFactorImpactado.Count > 0) AndAlso (dsFactorI.TblFactorImpactado(0).idFactorI <> factorI.TblFactorImpactado(0).idFactorI)) Then
                Dim expLogicaNegocio As New ExceptionLogicaNegocio
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorFactorImpactadoRepetido, factorI.TblFactorImpactado(0).nombreFactorI)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)
            End If

            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                dbc.BeginTran()

                Dim idFactorI As Integer

                ' The id returned by the data-access object is converted to Integer. The method
                ' returns nothing to its caller.
                idFactorI = CType(daoFactorI.GuardarFactorI(factorI, dbc), Integer)

                dbc.CommitTran()

            Catch ex As Exception
                ' Rollback happens before the rethrow, so the caller receives the original
                ' exception with no open transaction.
                dbc.RollbackTran()

                Throw (ex)
            Finally
                ' Close runs after a commit and after a rollback alike.
                dbc.Close()
            End Try

        End Sub

        Public Function CargarFactorI(ByVal IdFactorI As Integer) As DataSet
            Dim daoFactorI As IDaoFactorI = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFactorI)
            Return daoFactorI.CargarFactorI(IdFactorI)
        End Function

        Public Function ObtenerFactorI() As DsFactorImpactado
            Dim daoFactorI As IDaoFactorI = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFactorI)
            Return daoFactorI.ObtenerFactorI()

        End Function

        ''' <summary>
        ''' Eliminar un factor impactador
        ''' </summary>
        Public Sub EliminarFactorI(ByVal IdFactorI As Integer)
            Dim daoFactorI As IDaoFactorI = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFactorI)

            '--validar que no este relacionado con una amenaza
            Dim cantidadRelaciones As Integer = daoFactorI.ConsultarRelacionFactorAmenaza(IdFactorI)
            ' Any threat relation, even a single one, blocks deletion. The message is formatted
            ' with the factor id.
            If cantidadRelaciones > 0 Then
                'Se genera un error
                Dim expLogicaNegocio As New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.FactorRelacionadoConAmenaza, IdFactorI)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)
            End If

            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                dbc.BeginTran()
                daoFactorI.EliminarFactorI(IdFactorI, dbc)
                dbc.CommitTran()

            Catch ex As Exception
                dbc.RollbackTran()

                Throw (ex)
            Finally
                dbc.Close()
            End Try
        End Sub


#End Region

    End Class

End Namespace
