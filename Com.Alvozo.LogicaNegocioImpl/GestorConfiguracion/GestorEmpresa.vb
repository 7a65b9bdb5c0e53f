' Enforces business rules for companies, economic sectors and company types, and persists them.
' Each save first checks uniqueness against stored data: name and, when present, code for
' companies, and name for sectors and types. A match with the same id counts as the record itself
' being edited, and any other match throws ExceptionLogicaNegocio. Writes then run in a
' transaction on an IDataBase from LocalizadorAccesoDatos, which is rolled back on any exception
' and closed in Finally. Saving a new company also bulk-loads a standard base inside that same
' transaction, so the insert and the load commit or fail together.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace GestorConfiguracion

    Public Class GestorEmpresa

        Private Shared instance As GestorEmpresa = Nothing

        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the single shared instance on the first call; the private constructor leaves
        ''' this as the only way in.
        ''' </summary>
        Public Shared Function getInstance() As GestorEmpresa
            If IsNothing(instance) Then
                instance = New GestorEmpresa()
            End If
            Return instance
        End Function

        Public Function ConsultarEmpresa() As DsEmpresa.tblEmpresaDataTable

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

            Return daoEmpresa.ConsultarEmpresa()

        End Function

        ''' <summary>
        ''' Validates the company in the first row of empresa, saves it, and returns the id reported
        ''' by the DAO. For a new company it also loads the standard base before committing.
        ''' </summary>
        Public Function GuardarEmpresa(ByVal empresa As DsEmpresa)

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
            Dim empresaC As DsEmpresa
            Dim dataBase As IDataBase
            Dim errorLogicanegocio As ErrorLogicaNegocio
            Dim ContarEmpresaEnEstudio As Integer
            Dim idEmpresaGuardada As Integer
            Dim idEmpresaEdit As Integer
            Dim idMetodo As Integer

            ' The checks below share this one ErrorLogicaNegocio. Only one of them ever fills it,
            ' because each check throws as soon as it fails.
            errorLogicanegocio = New ErrorLogicaNegocio

            Dim empresaByNombre As DsEmpresa.tblEmpresaDataTable = daoEmpresa.ObtenerEmpresaPorNombre(empresa.tblEmpresa(0).nombreEmpresa)
            ' A name match is a conflict only when it belongs to another id. A match on the
            ' company's own id means the company is being edited without a name change.
            If empresaByNombre.Count > 0 AndAlso empresaByNombre(0).idEmpresa <> empresa.tblEmpresa(0).idEmpresa Then
                Dim expL As New ExceptionLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEmpresaRepetidaPorNombre, empresa.tblEmpresa(0).nombreEmpresa)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            ' Code uniqueness is enforced only for a non-empty code, so any number of companies
            ' may leave the code blank.
            If empresa.tblEmpresa(0).codigo <> "" Then
                Dim empresaByCodigo As DsEmpresa.tblEmpresaDataTable = daoEmpresa.ObtenerEmpresaPorCodigo(empresa.tblEmpresa(0).codigo)
                If empresaByCodigo.Count > 0 AndAlso empresaByCodigo(0).idEmpresa <> empresa.tblEmpresa(0).idEmpresa Then
                    Dim expL As New ExceptionLogicaNegocio
                    errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEmpresaRepetidaPorCodigo, empresa.tblEmpresa(0).codigo)
                    expL.agregarError(errorLogicanegocio)
                    Throw expL
                End If
            End If

            ' Comparing an Integer with Nothing compares it with 0, so this block runs for any
            ' nonzero id. If the stored idMetodo differs from the incoming one and the company
            ' already appears in a study, the method change is refused.
            If empresa.tblEmpresa(0).idEmpresa <> Nothing Then
                idEmpresaEdit = empresa.tblEmpresa(0).idEmpresa
                empresaC = daoEmpresa.CargarEmpresa(idEmpresaEdit)
                idMetodo = empresaC.tblEmpresa(0).idMetodo
                If idMetodo <> empresa.tblEmpresa(0).idMetodo Then
                    ContarEmpresaEnEstudio = daoEmpresa.ContarEmpresaEnEstudio(idEmpresaEdit)
                    If ContarEmpresaEnEstudio > 0 Then
                        Dim expL As New ExceptionLogicaNegocio
                        errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEmpresaEstandar, empresa.tblEmpresa(0).nombreEmpresa)
                        expL.agregarError(errorLogicanegocio)
                        Throw expL
                    End If
                End If
            End If

            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try

                dataBase.BeginTran()

                ' A row whose idEmpresa is 0 or less is treated as new, and only new companies
                ' receive the standard base.
                Dim esEmpresaNUeva As Boolean = True

                If empresa.tblEmpresa(0).idEmpresa > 0 Then
                    esEmpresaNUeva = False
                End If

                ' The bulk load below writes into the company identified by this returned id.
                idEmpresaGuardada = daoEmpresa.GuardarEmpresa(empresa, dataBase)

                If esEmpresaNUeva Then
                    ' The sheet name is set on the loader's context before CargarBaseEstandar
                    ' runs. The load receives the same dataBase that holds the open transaction,
                    ' and any exception it throws also rolls back the company insert.
                    Dim cargadorMasivo As New Com.Alvozo.Core.CargaMasiva.CargadorMasivo
                    cargadorMasivo.ctx.NombreHojaExcel = "Hoja1"
                    cargadorMasivo.CargarBaseEstandar(idEmpresaGuardada, dataBase)
                End If

                dataBase.CommitTran()

            Catch ex As Exception
                dataBase.RollbackTran()

                ' A bulk-load failure is rethrown as a plain Exception whose message is the
                ' description of the first error in its list, with the original kept as
                ' InnerException. All other exceptions propagate unchanged.
                If TypeOf (ex) Is Com.Alvozo.Core.CargaMasiva.Excepcion.ExceptionCargaMasiva Then
                    Dim exCarga As Com.Alvozo.Core.CargaMasiva.Excepcion.ExceptionCargaMasiva = ex
                    Dim eCarga As Com.Alvozo.Core.CargaMasiva.Excepcion.ErrorCargaMasiva = exCarga.getListaErrores(0)
                    Throw New Exception(eCarga.Descripcion, exCarga)
                Else
                    Throw ex
                End If
            Finally
                dataBase.Close()
            End Try

            Return idEmpresaGuardada

        End Function

        Public Function CargarEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

            Return daoEmpresa.CargarEmpresa(IdEmpresa)

        End Function

        ''' <summary>
        ''' Refuses to delete a company that an organizational area or a study still references,
        ''' checking in that order before any transaction opens. The error message shows the numeric
        ''' id.
        ''' </summary>
        Public Sub EliminarEmpresa(ByVal IdEmpresa As Integer)

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
            Dim dataBase As IDataBase
            Dim ContarEmpresaEnAreaOrganizacional As Integer

            ContarEmpresaEnAreaOrganizacional = daoEmpresa.ContarEmpresaEnAreaOrganizacional(IdEmpresa)

            If ContarEmpresaEnAreaOrganizacional > 0 Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EmpresaExisteEnAreaOrganizacional, IdEmpresa)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            Dim ContarEmpresaEnEstudio As Integer

            ContarEmpresaEnEstudio = daoEmpresa.ContarEmpresaEnEstudio(IdEmpresa)

            If ContarEmpresaEnEstudio > 0 Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EmpresaExisteEnEstudio, IdEmpresa)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try

                dataBase.BeginTran()

                daoEmpresa.EliminarEmpresa(IdEmpresa, dataBase)

                dataBase.CommitTran()

            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Writes the new method directly through the DAO, without the study-count check that
        ''' GuardarEmpresa applies when idMetodo changes.
        ''' </summary>
        Public Sub ActualizarMetodo(ByVal IdEmpresa As Integer, ByVal idMetodo As Integer)

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

            daoEmpresa.ActualizarMetodo(IdEmpresa, idMetodo)

        End Sub

        Public Function ConsultarSectorEconomico() As DsSectorEconomico

            Dim daoSectorEconomico As IDaoSectorEconomico = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSectorEconomico)

            Return daoSectorEconomico.ConsultarSectorEconomico()

        End Function

        ''' <summary>
        ''' Uses the same uniqueness rule as companies: a sector name may repeat only on the
        ''' sector's own idSector.
        ''' </summary>
        Public Sub GuardarSectorEconomico(ByVal sectorE As DsSectorEconomico)

            Dim dataBase As IDataBase
            Dim IdSectorEconomico As Long
            Dim daoSectorEconomico As IDaoSectorEconomico = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSectorEconomico)

            Dim sector As DsSectorEconomico.TblSectorEconomicoDataTable = daoSectorEconomico.ObtenerSectorEPorNombre(sectorE.TblSectorEconomico(0).nombreSector)
            If sector.Count > 0 AndAlso sector(0).idSector <> sectorE.TblSectorEconomico(0).idSector Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorSectorERepetidoPorNombre, sectorE.TblSectorEconomico(0).nombreSector)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                dataBase.BeginTran()
                IdSectorEconomico = daoSectorEconomico.GuardarSectorEconomico(sectorE, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End Sub

        Public Function CargarSectorEconomico(ByVal idSectorE As Integer) As DsSectorEconomico

            Dim daoSectorEconomico As IDaoSectorEconomico = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoSectorEconomico)

            Return daoSectorEconomico.CargarSectorEconomico(idSectorE)

        End Function

        Public Function ConsultarTipoEmpresasPoridTipoEmpresa(ByVal idTipoEmpresa As Integer) As DsTipoEmpresa

            Dim daoTipoEmpresa As IDaoTipoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoEmpresa)

            Return daoTipoEmpresa.ConsultarTipoEmpresasPoridTipoEmpresa(idTipoEmpresa)

        End Function

        Public Function ConsultarTipoEmpresa() As DsTipoEmpresa

            Dim daoTipoEmpresa As IDaoTipoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoEmpresa)

            Return daoTipoEmpresa.ConsultarTipoEmpresa()

        End Function

        ''' <summary>
        ''' Rejects a company type whose name another type already uses, then saves it inside a
        ''' transaction.
        ''' </summary>
        Public Sub GuardarTipoEmpresa(ByVal tipoE As DsTipoEmpresa)

            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim daoTipoEmpresa As IDaoTipoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoEmpresa)

            If ObtenerTipoEmpresaPorNombre(tipoE) = False Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorTipoEmpresaRepetido, tipoE.TblTipoEmpresa(0).nombreTipoEmpresa)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            Try
                dataBase.BeginTran()
                Dim idDetalle As Integer = daoTipoEmpresa.GuardarTipoEmpresa(tipoE, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Returns True when no stored type has this name, or when the first match has the same
        ''' idTipoEmpresa (an edit that keeps its name). Returns False when another type already
        ''' owns the name. Example: saving id 3 as "X" while id 5 is already named "X" gives False.
        ''' </summary>
        Private Function ObtenerTipoEmpresaPorNombre(ByVal tipoE As DsTipoEmpresa) As Boolean

            Dim daoTipoEmpresa As IDaoTipoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoEmpresa)

            Dim tipoEmpresa As DsTipoEmpresa = daoTipoEmpresa.ConsultarTipoEmpresasPornombreTipoEmpresa(tipoE.TblTipoEmpresa(0).nombreTipoEmpresa)
            If tipoEmpresa.TblTipoEmpresa.Count > 0 Then
                If tipoEmpresa.TblTipoEmpresa(0).idTipoEmpresa <> tipoE.TblTipoEmpresa(0).idTipoEmpresa Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If

        End Function

        ''' <summary>
        ''' Returns the DsEmpresa the DAO produces for the given company id, without changes.
        ''' </summary>
        Public Function ObtenerNombreMetodoPorIdEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa

            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

            Return daoEmpresa.ObtenerNombreMetodoPorIdEmpresa(IdEmpresa)

        End Function

    End Class

End Namespace
