Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.Nomina
Imports Com.Alvozo.LogicaNegocio

Namespace Nomina
	''' <summary>
	''' Objeto de acceso a datos que interactua con la Base de datos directamente
	''' para realizar procesos de consulta, inserción de nuevos datos, actualizacion
	''' de datos existentes y eliminación de datos del repositorio.
	''' </summary>
	Public Class DaoAreaDependencia
		Implements IDaoAreaDependencia
		''' <summary>
		''' Retorna las áreas o dependecias de la empresa indicada
		''' que aun no se han asignado a la estructura del proceso
		''' de la entidad.
		''' </summary>
		''' <param name="idEmpresa">Identificador de la empresa consultada.</param>
		''' <param name="db">Acceso a la base de datos</param>
		''' <returns>Lista de áreas o dependencias partenecientes a una entidad que no se han asignado a un proceso</returns>
		''' <remarks>Se genero automáticamente</remarks>
		Public Function ObtenerAreasDependenciasNoAsignadas(ByVal idEmpresa As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsAreaDependencia Implements AccesoDatos.Nomina.IDaoAreaDependencia.ObtenerAreasDependenciasNoAsignadas
            ' Excludes every area of the company that appears in any RelacionProcesoArea row of
            ' that same company, so one assignment to any process or subprocess hides the area
            ' from this list.
            Dim sql As String = "SELECT A.idAreaDependencia, A.descripcionArea FROM AreaDependencia A  WHERE A.idEmpresa=@idEmpresa And  A.idAreaDependencia " & _
                                "NOT IN (SELECT AR.idAreaDependencia FROM RelacionProcesoArea AR  WHERE AR.idEmpresa=@idEmpresa)"
			' The single parameter is used in both the outer query and the subquery, so both
			' filters always refer to the same company.
			Dim parametros(0) As CmdParameter
			parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
			Dim areaDependencia As New DsAreaDependencia
			Dim ds As New DataSet
			db.ExecuteQuery(ds, sql, CommandType.Text, parametros)
			' Merge matches columns by name, so the selected column names must stay equal to the
			' column names of TblAreaDependencia.
			areaDependencia.TblAreaDependencia.Merge(ds.Tables(0))
			Return areaDependencia
		End Function
		''' <summary>
		''' Elmina la relacion de un área o dependencia con un proceso de la
		''' estructura de una entidad.
		''' </summary>
		''' <param name="idProceso">Identificador del proceso.</param>
		''' <param name="idArea">Identificador de la área o dependencia.</param>
		''' <param name="db">Acceso a la base de datos</param>
		''' <remarks>Se genero automáticamente</remarks>
		Public Sub EliminarAsignarAreaProceso(ByVal idProceso As Integer, ByVal codSubproceso As String, ByVal idArea As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.Nomina.IDaoAreaDependencia.EliminarAsignarAreaProceso
            ' Removes only the row whose process, subprocess code and area all match; if no row
            ' matches, nothing is deleted and no error is raised here.
            Dim sql As String = "DELETE FROM RelacionProcesoArea WHERE idProceso = @idProceso AND codSubproceso = @codSubproceso AND  idAreaDependencia = @idAreaDependencia"
            Dim parametros(2) As CmdParameter
            parametros(0) = New CmdParameter("@idProceso", idProceso)
            ' codSubproceso is compared with "=", so a Nothing value sent as NULL would match no
            ' row.
            parametros(1) = New CmdParameter("@codSubproceso", codSubproceso)
            parametros(2) = New CmdParameter("@idAreaDependencia", idArea)
            db.ExecuteCommand(sql, CommandType.Text, parametros)
        End Sub
        ''' <summary>
        '' Asigna a un proceso una  área o dependencia.
        ''' </summary>
        ''' <param name="dsRegistro">Modelo conceptual con los datos del registro.</param>
        ''' <param name="db">Acceso a la base de datos</param>
		''' <returns>Identificador del nuevo registro insertado.</returns>
		''' <remarks>Se genero automáticamente</remarks>
        Public Function AsignarAreaProceso(ByVal dsRegistro As LogicaNegocio.DsAreaDependencia.TblRelacionProcesoAreaRow, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.Nomina.IDaoAreaDependencia.AsignarAreaProceso
            ' Each call inserts one relation row; whether inserting the same company, process,
            ' subprocess and area twice fails depends on constraints on RelacionProcesoArea.
            Dim sql As String = "INSERT INTO dbo.RelacionProcesoArea (idEmpresa, idProceso, codSubproceso, idAreaDependencia) VALUES (@idEmpresa, @idProceso, @codSubproceso, @idAreaDependencia); SELECT SCOPE_IDENTITY()"
            Dim parametros(3) As CmdParameter
            parametros(0) = New CmdParameter("@idEmpresa", dsRegistro.idEmpresa)
            parametros(1) = New CmdParameter("@idProceso", dsRegistro.IDPROCESO)
            parametros(2) = New CmdParameter("@codSubproceso", dsRegistro.CODSUBPROCESO)
            parametros(3) = New CmdParameter("@idAreaDependencia", dsRegistro.IDAREADEPENDENCIA)

            Return CInt(db.ExecuteScalar(sql, CommandType.Text, parametros))

        End Function
        ''' <summary>
        ''' Obtiene todas la relaciones de un proceso segun su id
        ''' </summary>
        ''' <param name="idProceso">identificador proceso</param>
        ''' <param name="db">Base de datos</param>
        ''' <returns>DsAreaDependencia</returns>
        ''' <remarks>Inserta relacion cod subproceso proceso area dependencia 14 julio 2015</remarks>
        Public Function ObtenerAreasDependenciasAsignadas(idEmpresa As Integer, ByVal idProceso As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsAreaDependencia Implements AccesoDatos.Nomina.IDaoAreaDependencia.ObtenerAreasDependenciasAsignadas
            ' Returns one row per assignment, so an area assigned to several subprocesses of the
            ' process appears once for each. The R.* columns come back along with the area
            ' columns.
            Dim sql As String = "SELECT A.idAreaDependencia AS idAreaDependencia, A.descripcionArea AS descripcionArea, R.* FROM AreaDependencia A INNER JOIN RelacionProcesoArea R ON A.idAreaDependencia = R.idAreaDependencia WHERE R.idProceso = @idProceso AND R.idEmpresa=@idEmpresa"
            Dim parametros(1) As CmdParameter
            parametros(0) = New CmdParameter("@idProceso", idProceso)
            parametros(1) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim areaDependencia As New DsAreaDependencia
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, parametros)
            ' Columns from R.* that TblAreaDependencia does not define are added to it by the
            ' default Merge schema handling.
            areaDependencia.TblAreaDependencia.Merge(ds.Tables(0))
            Return areaDependencia
        End Function
    End Class
End Namespace
