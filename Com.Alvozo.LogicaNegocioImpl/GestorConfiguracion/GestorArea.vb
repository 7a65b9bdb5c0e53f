' Business rules for organizational areas and for the fictitious office that stands in for an area
' without real offices. A save checks that the name and the code are unique within the company,
' stores the area, and then, in the same transaction, creates or removes the fictitious office
' according to the area's tieneOficinas flag. Area and office therefore change together or not at
' all. A delete is refused when the area is referenced by studies, offices or cargos, and any
' fictitious office is removed before the area itself.
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Resources

Namespace GestorConfiguracion
    Public Class GestorArea

        ''' <summary>
        ''' The lazily created single instance returned by getInstance.
        ''' </summary>
        Private Shared instance As GestorArea = Nothing

        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorArea
            If IsNothing(instance) Then
                instance = New GestorArea
            End If
            Return instance
        End Function

        Public Function ConsultarAreas(ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoArea As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Return daoArea.ConsultarAreaOrganizacionalPoridEmpresa(idEmpresa)
        End Function

        ''' <summary>
        ''' Expects at least one row, and row 0 supplies every value that is checked and copied.
        ''' Returns the idArea produced by the DAO, but that line is reached only when the
        ''' transaction commits, since any failure rethrows.
        ''' </summary>
        Public Function GuardarAreaOrganizacional(ByVal areaOrganizacional As DsAreaOrganizacional) As Integer
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)

            Dim dsAreaOrganizacionalTmp As DsAreaOrganizacional = daoAreaOrganizacional.ConsultarAreaOrganizacionalPoridEmpresaAndnombreArea(areaOrganizacional.TblAreaOrganizacional(0).idEmpresa, areaOrganizacional.TblAreaOrganizacional(0).nombreArea)
            If dsAreaOrganizacionalTmp.TblAreaOrganizacional.Count > 0 Then
                ' A match whose idArea equals the incoming one is the same area being updated, so
                ' it passes; a match with a different idArea means the name is already taken in
                ' this company.
                If dsAreaOrganizacionalTmp.TblAreaOrganizacional(0).idArea <> areaOrganizacional.TblAreaOrganizacional(0).idArea Then
                    Dim exceptionNegocio As New ExceptionLogicaNegocio
                    Dim errorNegocio As New ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AreaOrganizacionalExistePorConsultarAreaOrganizacionalPoridEmpresaAndnombreArea, areaOrganizacional.TblAreaOrganizacional(0).nombreArea)
                    exceptionNegocio.agregarError(errorNegocio)
                    Throw exceptionNegocio
                End If
            End If

            ' Code uniqueness follows the same rule and runs only after the name check has passed,
            ' so a record that clashes on both reports only the name.
            dsAreaOrganizacionalTmp = daoAreaOrganizacional.ConsultarAreaPoridEmpresaAndCodigo(areaOrganizacional.TblAreaOrganizacional(0).idEmpresa, areaOrganizacional.TblAreaOrganizacional(0).codigo)
            If dsAreaOrganizacionalTmp.TblAreaOrganizacional.Count > 0 Then
                If dsAreaOrganizacionalTmp.TblAreaOrganizacional(0).idArea <> areaOrganizacional.TblAreaOrganizacional(0).idArea Then
                    Dim exceptionNegocio As New ExceptionLogicaNegocio
                    Dim errorNegocio As New ErrorLogicaNegocio
                    errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AreaOrganizacionalExistePorConsultarAreaOrganizacionalPorCodigoAndidEmpresa, areaOrganizacional.TblAreaOrganizacional(0).codigo)
                    exceptionNegocio.agregarError(errorNegocio)
                    Throw exceptionNegocio
                End If
            End If

            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idArea As Integer
            Try
                database.BeginTran()
                ' The id returned by the DAO, not the incoming row's idArea, is the one used for
                ' the office lookup and for the new office.
                idArea = daoAreaOrganizacional.GuardarAreaOrganizacional(areaOrganizacional, database)

                Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
                ' Passes database so the lookup runs on the same connection and transaction as the
                ' area save.
                Dim dsOficina As DsOficina = daoOficina.ConsultarExistenciaDeOficinaFicticiaPorIdArea(idArea, database)
                ' Four cases are possible: no offices and no fictitious office creates one, and
                ' offices plus a fictitious office deletes it. The other two combinations change
                ' nothing; for example, tieneOficinas False with a fictitious office already
                ' present keeps that office.
                If Not areaOrganizacional.TblAreaOrganizacional(0).tieneOficinas And dsOficina.TblOficina.Count = 0 Then
                    'Crear oficina ficticia
                    dsOficina.TblOficina.AddTblOficinaRow(dsOficina.TblOficina.NewTblOficinaRow())
                    ' This branch runs only when the query returned zero rows, so index 0 is the
                    ' row just added; it copies the area's name, description and code so the
                    ' office mirrors the area.
                    dsOficina.TblOficina(0).idArea = idArea
                    dsOficina.TblOficina(0).idOficina = 0
                    dsOficina.TblOficina(0).nombreOficina = areaOrganizacional.TblAreaOrganizacional(0).nombreArea
                    dsOficina.TblOficina(0).descripcionOficina = areaOrganizacional.TblAreaOrganizacional(0).descripcionArea
                    ' A null idZona on the area is stored as 0 instead of being read, because
                    ' reading a null column through a typed row's property throws.
                    If (areaOrganizacional.TblAreaOrganizacional(0).IsidZonaNull()) Then
                        dsOficina.TblOficina(0).idZona = 0
                    Else
                        dsOficina.TblOficina(0).idZona = areaOrganizacional.TblAreaOrganizacional(0).idZona
                    End If
                    dsOficina.TblOficina(0).codigo = areaOrganizacional.TblAreaOrganizacional(0).codigo
                    dsOficina.TblOficina(0).creadaPorUsuario = False

                    daoOficina.GuardarOficina(dsOficina, database)
                ElseIf areaOrganizacional.TblAreaOrganizacional(0).tieneOficinas And dsOficina.TblOficina.Count <> 0 Then
                    'Eliminar oficina ficticia
                    daoOficina.EliminarOficina(dsOficina.TblOficina(0).idOficina, database)
                End If

                ' The commit covers the area save and any office insert or delete, so a failure in
                ' any of them rolls all of them back and rethrows.
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try

            Return idArea
        End Function

        Public Function ConsultarAreaOrganizacionalPoridArea(ByVal idArea As Integer) As DsAreaOrganizacional
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Return daoAreaOrganizacional.ConsultarAreaOrganizacionalPoridArea(idArea)
        End Function


        ''' <summary>
        ''' Three guards run in order before any transaction: the study count, the offices from
        ''' ConsultarOficinasPoridArea, and then the cargos from ConsultarCargoPoridArea. The first
        ''' guard that finds anything throws a message formatted with id.
        ''' </summary>
        Public Sub EliminarAreaOrganizacional(ByVal id As Integer, ByVal idUsuario As Integer)
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Dim cantidad As Integer = daoAreaOrganizacional.ContarAreaOrganizacionalEnEstudioArea(id)
            If cantidad > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AreaOrganizacionalExistenteEnEstudioArea, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            Dim daoOficina As IDaoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
            Dim dsOficina As DsOficina = daoOficina.ConsultarOficinasPoridArea(id)
            If dsOficina.TblOficina.Count > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AreaOrganizacionalTieneOficinas, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If

            Dim daoCargo As IDaoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo)
            Dim dsCargo As DsCargo = daoCargo.ConsultarCargoPoridArea(id)
            If dsCargo.TblCargo.Count > 0 Then
                Dim exceptionNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As New ErrorLogicaNegocio
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AreaOrganizacionalTieneCargos, id)
                exceptionNegocio.agregarError(errorNegocio)
                Throw exceptionNegocio
            End If
            Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                database.BeginTran()

                ' Inside the transaction the fictitious office is fetched again and deleted before
                ' the area, because that office row carries this idArea.
                dsOficina = daoOficina.ConsultarExistenciaDeOficinaFicticiaPorIdArea(id, database)
                If dsOficina.TblOficina.Count > 0 Then
                    daoOficina.EliminarOficina(dsOficina.TblOficina(0).idOficina, database)
                End If

                ' idUsuario is passed to the DAO without the database object, unlike the delete
                ' that follows it.
                daoAreaOrganizacional.ActualizarUsuarioParaEliminacionDeArea(id, idUsuario)
                daoAreaOrganizacional.EliminarAreaOrganizacional(id, database)
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Makes the same DAO call as ConsultarAreaOrganizacionalPoridArea.
        ''' </summary>
        Public Function CargarArea(ByVal IdArea As Integer) As DsAreaOrganizacional
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Return daoAreaOrganizacional.ConsultarAreaOrganizacionalPoridArea(IdArea)
        End Function


        Public Function BuscarAreaPorIdentificador(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Return daoAreaOrganizacional.ConsultarAreaOrganizacionalPoridAreaAndPoridEmpresa(idArea, idEmpresa)
        End Function

        Public Function BuscarAreaPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Return daoAreaOrganizacional.ConsultarAreaOrganizacionalPornombreAreaAndPoridEmpresa(nombre, idEmpresa)
        End Function

        ''' <summary>
        ''' Runs outside any transaction and without an IDataBase, so this call is not tied to any
        ''' save or delete in this class.
        ''' </summary>
        Public Sub ActualizarAreaTieneOficina(ByVal idArea As Integer)
            Dim daoAreaOrganizacional As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            daoAreaOrganizacional.ActualizarAreaTieneOficina(idArea)
        End Sub
    End Class
End Namespace
