' Handles the business rules for control application frequencies of a company: queries by company,
' by id and for configuration, saving and deleting. Saving checks the first row of the dataset
' against stored frequencies for a repeated name in the same company. New frequencies get the next
' sequential valorFrecuencia. Deleting is refused while the frequency is still used by
' threat-study controls. Each write runs in its own transaction on an IDataBase from the locator,
' which is committed or rolled back and always closed.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace GestorSGR
    Public Class GestorFrecuenciaAplicacionControl

        ''' <summary>
        ''' Holds the one shared instance, created lazily by getInstance.
        ''' </summary>
        Private Shared instance As GestorFrecuenciaAplicacionControl = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorFrecuenciaAplicacionControl
            If IsNothing(instance) Then
                instance = New GestorFrecuenciaAplicacionControl()
            End If
            Return instance
        End Function

        Public Function ConsultarFrecuenciaAplicacionControlPorEmpresa(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl
            Dim dao As IDaoFrecuenciaAplicacionControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl)
            Return dao.ConsultarFrecuenciaAplicacionControlPorEmpresa(idEmpresa)
        End Function

        Public Function ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl
            Dim dao As IDaoFrecuenciaAplicacionControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl)
            Return dao.ConsultarFrecuenciaAplicacionControlPorEmpresaConfiguracion(idEmpresa)
        End Function

        Public Sub GuardarFrecuenciaAplicacionControl(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl)
            Dim dao As IDaoFrecuenciaAplicacionControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl)
            ' Only row 0 is read here and below, so the dataset must contain at least one row or
            ' indexing fails. The lookup is by company and name.
            Dim dsFrecuencia As DsFrecuenciaAplicacionControl = dao.ConsultarFrecuenciaAplicacionPorNombreFrecuenciaAndidEmpresa(frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idEmpresa, frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).nombreFrecuencia)
            ' A name clash counts only when the stored record has a different id. For example,
            ' editing id 4 and finding id 4 is allowed. A new row (id 0) that finds id 4 is
            ' rejected.
            If dsFrecuencia.TblFrecuenciaAplicacionControl.Count > 0 AndAlso Not dsFrecuencia.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion = frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion Then
                Dim exLogicaNegocio As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                ' The error text includes the repeated frequency name.
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorFrecuenciaAplicacionRepetida, frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).nombreFrecuencia)
                exLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw exLogicaNegocio
            Else
                Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Dim idEmpresa As Integer = frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idEmpresa
                Dim valorFrecuencia As Integer
                Try
                    dataBase.BeginTran()
                    ' An id equal to Nothing (0) marks a new frequency, so it gets the last stored
                    ' value for the company plus one. For example, 3 becomes 4. Existing
                    ' frequencies keep their valorFrecuencia.
                    If frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion = Nothing Then
                        valorFrecuencia = dao.ConsultarUltimoValorDeFrecuenciaAlmacenadoEnBD(idEmpresa)
                        frecuenciaAplicacion.TblFrecuenciaAplicacionControl(0).valorFrecuencia = valorFrecuencia + 1
                    End If
                    dao.GuardarFrecuenciaAplicacionControl(frecuenciaAplicacion, dataBase)
                    dataBase.CommitTran()
                Catch ex As Exception
                    dataBase.RollbackTran()
                    ' After rollback, the original exception is rethrown unchanged with its stack
                    ' trace.
                    Throw
                Finally
                    dataBase.Close()
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Returns the DAO result typed only as DataSet, unlike the other queries.
        ''' </summary>
        Public Function ConsultarFrecuenciaAplicacionControl(ByVal idFrecuenciaAplicacion As Integer) As DataSet
            Dim dao As IDaoFrecuenciaAplicacionControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl)
            Return dao.ConsultarFrecuenciaAplicacionControlPorIdFrecuencia(idFrecuenciaAplicacion)
        End Function

        Public Sub EliminarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer)
            Dim dao As IDaoFrecuenciaAplicacionControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl)
            ' This counts how many threat-study control records use this frequency. Any count
            ' above zero blocks deletion before a transaction is opened.
            Dim val As Integer = dao.ContarFrecuenciaOcurrenciaControlEnEstudioAmenazaControl(idFrecuenciaAplicacion)
            If val > 0 Then
                Dim exLogicaNegocio As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim errorLogicaNegocio As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.FrecuenciaAplicacionlExistenteEnEstudioAmenazaControl, idFrecuenciaAplicacion)
                exLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw exLogicaNegocio
            End If
            ' The transaction starts only after the usage check passes, so a rejected delete never
            ' touches the database connection.
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dataBase.BeginTran()
                dao.EliminarFrecuenciaAplicacion(idFrecuenciaAplicacion, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw
            Finally
                dataBase.Close()
            End Try
        End Sub
    End Class
End Namespace
