Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
''' <summary>
''' Reads and writes LineaOperativa rows and builds the per-line loss reports. The summary reports
''' return a plain DataSet, while the detail reports merge into DsEventoOperativo. The reports count
''' only events whose inactivo is null.
''' </summary>
Public Class DaoLineaOperativa
    Implements IDaoLineaOperativa

    ''' <summary>Consulta las linea operativa en la bd que pertenecen a la empresa.</summary>
    ''' <param name="IdEmpresa">Identificador de la empresa </param>
    ''' <returns> lista de linea operativa en la Bd que pertenecen a la empresa.</returns>
    Public Function ConsultarLineasOperativasPorIdEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa Implements IDaoLineaOperativa.ConsultarLineasOperativasPorIdEmpresa
        Dim comando As String
        ' Each query method obtains its own IDataBase from the locator, while the save, delete and
        ' user update methods run on the one the caller passes in.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativa As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa, l.codigo " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.idEmpresa = @idEmpresa "

        ReDim params(0)
        params(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dt, comando, CommandType.Text, params)
        ' An empty result yields an empty TblLineaOperativa, not Nothing.
        lineaOperativa.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativa
    End Function

    ''' <summary>Cuenta los eventos operativos en la bd que pertenecen a la linea operativa.</summary>
    ''' <param name="id">Identificador de la linea operativa </param>
    ''' <returns> n° de eventos operativos pertenecientes a la linea operativa.</returns>
    Public Function ContarLineasOperativasEnEventoOperativo(ByVal id As Integer) As Integer Implements IDaoLineaOperativa.ContarLineasOperativasEnEventoOperativo
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim cnt As Integer
        ' Counts events with this line from any company, inactive ones included, unlike the
        ' reports, which keep only inactivo IS NULL. Returns 0 when no event uses the line. This
        ' method is not part of IDaoLineaOperativa.
        Dim comando As String = "SELECT COUNT(*) FROM EventoOperativo WHERE idLineaOperativa = @idLineaOperativa"
        Dim params As CmdParameter() = {New CmdParameter("@idLineaOperativa", id)}
        cnt = db.ExecuteScalar(comando, CommandType.Text, params)

        Return cnt
    End Function

    ''' <summary>Elimina la linea operativa por su identificador.</summary>
    ''' <param name="id">Identificador de la linea operativa.</param>
    ''' <param name="db">base de datos</param>
    Public Sub EliminarLineaOperativaPorIdentificador(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoLineaOperativa.EliminarLineaOperativaPorIdentificador
        ' Runs on the IDataBase the caller passes in, not one from the locator. This method does
        ' not consult ContarLineasOperativasEnEventoOperativo before deleting.
        Dim comando As String = "DELETE FROM LineaOperativa WHERE idLineaOperativa = @idLineaOperativa"
        Dim params As CmdParameter() = {New CmdParameter("@idLineaOperativa", id)}
        db.ExecuteCommand(comando, CommandType.Text, params)
    End Sub

    ''' <summary>Consulta las linea operativa en la bd que pertenecen a la empresa.</summary>
    ''' <param name="IdEmpresa">Identificador de la empresa </param>
    ''' <param name="NombreLinea">Nombre de la linea operativa </param>
    ''' <returns> lista de linea operativa en la Bd que pertenecen a la empresa.</returns>
    Public Function ConsultarLineaOperativaPorNombreAndIdEmpresa(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa Implements IDaoLineaOperativa.ConsultarLineaOperativaPorNombreAndIdEmpresa
        Dim comando As String
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativa As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        ' codigo is not selected, so the merged rows leave codigo null. The same holds for the
        ' lookups by id with company, by exact name and by code.
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.nombreLinea like @nombreLinea AND  l.idEmpresa = @idEmpresa"

        ReDim params(1)
        ' The name is wrapped in %, so it matches anywhere in nombreLinea. A % or _ typed in the
        ' name acts as a wildcard. An empty name, or Nothing, which VB concatenation treats as
        ' empty, matches every line of the company.
        params(0) = New CmdParameter("@nombreLinea", "%" + nombreLinea + "%")
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dt, comando, CommandType.Text, params)
        lineaOperativa.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativa
    End Function

    ''' <summary>Consulta las linea operativa en la bd que pertenecen a la empresa.</summary>
    ''' <param name="IdLineaOperativa">Identificador de la linea operativa </param>
    ''' <param name="IdEmpresa">Identificador de la empresa </param>
    ''' <returns> lista de linea operativa en la Bd que pertenecen a la empresa.</returns>
    Public Function ConsultarLineaOperativaPorIdLineaAndIdEmpresa(ByVal idLineaOperativa As Integer, ByVal idEmpresa As Integer) As DsLineaOperativa Implements IDaoLineaOperativa.ConsultarLineaOperativaPorIdLineaAndIdEmpresa
        Dim comando As String
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativa As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.idLineaOperativa = @idLineaOperativa AND  l.idEmpresa = @idEmpresa"

        ReDim params(1)
        params(0) = New CmdParameter("@idLineaOperativa", idLineaOperativa)
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dt, comando, CommandType.Text, params)
        lineaOperativa.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativa
    End Function

    ''' <summary>Consulta la linea operativa en la bd por su identificador.</summary>
    ''' <param name="IdLineaOperativa">Identificador de la linea operativa </param>
    ''' <returns> lista de linea operativa en la Bd con el identificador.</returns>
    Public Function ConsultarLineaOperativaPorIdLinea(ByVal IdLineaOperativa As Integer) As DsLineaOperativa Implements IDaoLineaOperativa.ConsultarLineaOperativaPorIdLinea
        Dim comando As String
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativa As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        ' There is no company filter here, so a line of any company is returned.
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa, l.codigo " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.idLineaOperativa = @idLineaOperativa"

        ReDim params(0)
        params(0) = New CmdParameter("@idLineaOperativa", IdLineaOperativa)

        db.ExecuteQuery(dt, comando, CommandType.Text, params)
        lineaOperativa.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativa
    End Function

    ''' <summary>Consulta las linea operativa en la bd que pertenecen a la empresa.</summary>
    ''' <param name="IdEmpresa">Identificador de la empresa </param>
    ''' <param name="NombreLinea">Nombre de la linea operativa </param>
    ''' <returns> lista de linea operativa en la Bd que pertenecen a la empresa.</returns>
    Public Function ConsultaLineaPorNombreAndIdEmpresa(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa Implements IDaoLineaOperativa.ConsultaLineaPorNombreAndIdEmpresa
        Dim comando As String
        Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativa As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.nombreLinea = @nombreLinea AND  l.idEmpresa = @idEmpresa"

        ReDim params(1)
        params(0) = New CmdParameter("@nombreLinea", nombreLinea)
        params(1) = New CmdParameter("@idEmpresa", idEmpresa)

        DB.ExecuteQuery(dt, comando, CommandType.Text, params)
        lineaOperativa.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativa
    End Function

    ''' <summary>Inserta o actualiza una lineaOperativa.</summary>
    ''' <param name="lineaOperativa">Lista de lineaOperativas</param>
    ''' <returns>identificador de la linea operativa</returns>
    Public Function GuardarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa, ByVal db As IDataBase) As Integer Implements IDaoLineaOperativa.GuardarLineaOperativa
        ' Only the first row of TblLineaOperativa is saved and any other rows are ignored. An
        ' empty table fails on this access. A null or non-positive id means insert and a positive
        ' id means update, so a new row holding 0 or -1 is inserted.
        If Not lineaOperativa.TblLineaOperativa(0).IsidLineaOperativaNull Then
            If lineaOperativa.TblLineaOperativa(0).idLineaOperativa > 0 Then
                Return ActualizarLineaOperativa(lineaOperativa, db)
            Else
                Return InsertarLineaOperativa(lineaOperativa, db)
            End If
        Else
            Return InsertarLineaOperativa(lineaOperativa, db)
        End If
    End Function

    ''' <summary>Inserta un nuevo lineaOperativa.</summary>
    ''' <param name="lineaOperativa">linea operativa a insertar.</param>
    ''' <returns>int con el identificador de la linea operativa generada</returns>
    Private Function InsertarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa, ByVal db As IDataBase) As Integer

        Dim idLinea As Integer
        Dim comando As String = _
          "INSERT INTO LineaOperativa (	nombreLinea, descripcionLinea, idEmpresa, codigo, idUsuario)" & _
          " VALUES(@nombreLinea, @descripcionLinea, @idEmpresa, @codigo, @idUsuario); SELECT SCOPE_IDENTITY();"
        Dim params As CmdParameter() = New CmdParameter(4) {}

        params(0) = New CmdParameter("@nombreLinea", lineaOperativa.TblLineaOperativa(0).nombreLinea)
        params(1) = New CmdParameter("@descripcionLinea", lineaOperativa.TblLineaOperativa(0).descripcionLinea)
        params(2) = New CmdParameter("@idEmpresa", lineaOperativa.TblLineaOperativa(0).idEmpresa)
        params(3) = New CmdParameter("@codigo", lineaOperativa.TblLineaOperativa(0).codigo)
        params(4) = New CmdParameter("@idUsuario", lineaOperativa.TblLineaOperativa(0).idUsuario)

        ' The scalar is converted implicitly to Integer. The batch must end with SELECT
        ' SCOPE_IDENTITY(), or a different value is read here.
        idLinea = db.ExecuteScalar(comando, CommandType.Text, params)
        ' The new key is written back into row 0, so the caller's dataset holds the id after the
        ' insert. Saving the same dataset again then takes the update branch instead of inserting
        ' a second line.
        lineaOperativa.TblLineaOperativa(0).idLineaOperativa = idLinea
        Return idLinea
    End Function

    ''' <summary>Actualiza una linea operativa existente.</summary>
    ''' <param name="lineaOperativa">Linea operativa a actualizar</param>
    ''' <returns>int con el identificador de la linea operativa</returns>
    Private Function ActualizarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa, ByVal db As IDataBase) As Integer

        ' Every column is set from row 0, idEmpresa included, so an update can move the line to
        ' another company.
        Dim comando As String = "UPDATE LineaOperativa SET nombreLinea = @nombreLinea, " & _
                                  "descripcionLinea = @descripcionLinea, " & _
                                  "idEmpresa = @idEmpresa, " & _
                                  "codigo = @codigo, " & _
                                  "idUsuario = @idUsuario WHERE idLineaOperativa = @idLineaOperativa"

        ' The array order does not follow the placeholder order in the text. Keep each parameter
        ' name equal to its placeholder.
        Dim params As CmdParameter() = New CmdParameter(5) {}

        params(0) = New CmdParameter("@nombreLinea", lineaOperativa.TblLineaOperativa(0).nombreLinea)
        params(1) = New CmdParameter("@descripcionLinea", lineaOperativa.TblLineaOperativa(0).descripcionLinea)
        params(2) = New CmdParameter("@idEmpresa", lineaOperativa.TblLineaOperativa(0).idEmpresa)
        params(3) = New CmdParameter("@idLineaOperativa", lineaOperativa.TblLineaOperativa(0).idLineaOperativa)
        params(4) = New CmdParameter("@codigo", lineaOperativa.TblLineaOperativa(0).codigo)
        params(5) = New CmdParameter("@idUsuario", lineaOperativa.TblLineaOperativa(0).idUsuario)

        db.ExecuteCommand(comando, CommandType.Text, params)

        ' Returns the id from row 0 as it was passed in. Nothing from the UPDATE feeds the result.
        Return lineaOperativa.TblLineaOperativa(0).idLineaOperativa
    End Function

    ''' <summary>Consulta las linea operativa en la bd que pertenecen a la empresa dado un codigo.</summary>
    ''' <param name="lineaOperativa">linea operativa con codigo </param>
    ''' <returns> lista de linea operativa en la Bd que pertenecen a la empresa.</returns>
    Public Function ObtenerLineaOperativaPorCodigoYEmpresa(ByVal lineaOperativa As DsLineaOperativa) As DsLineaOperativa Implements IDaoLineaOperativa.ObtenerLineaOperativaPorCodigoYEmpresa
        Dim comando As String
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim lineaOperativaDs As New DsLineaOperativa
        Dim dt As New DataSet
        Dim params As CmdParameter()
        comando = "SELECT l.idLineaOperativa, l.nombreLinea, l.descripcionLinea, l.idEmpresa " & _
                  "FROM LineaOperativa l " & _
                  "WHERE l.codigo = @codigo AND  l.idEmpresa = @idEmpresa"

        ReDim params(1)
        ' Reads codigo and idEmpresa from row 0 of the argument, which must have at least one row.
        ' The argument is left unchanged and the result is a new dataset.
        params(0) = New CmdParameter("@codigo", lineaOperativa.TblLineaOperativa(0).codigo)
        params(1) = New CmdParameter("@idEmpresa", lineaOperativa.TblLineaOperativa(0).idEmpresa)

        db.ExecuteQuery(dt, comando, CommandType.Text, params)
        lineaOperativaDs.TblLineaOperativa.Merge(dt.Tables(0))
        Return lineaOperativaDs
    End Function

    '''<summary>Obtiene un DataSet con la información a mostrarse en el Reporte de Cantidad y Cuantía de Eventos por Línea Operativa.</summary>
    '''<param name ="idEmpresa">Identificador único de la empresa</param>
    '''<returns>DataSet con la información a mostrarse en el Reporte de Cantidad y Cuantía de Eventos por Línea Operativa</returns>
    Public Function ReporteCantidadCuantiaPorLineaOperativa_Resumen(ByVal IdEmpresa As Integer) As DataSet Implements IDaoLineaOperativa.ReporteCantidadCuantiaPorLineaOperativa_Resumen
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet

        ' The comma join with the id match acts as an inner join, so only lines with at least one
        ' active event of the company appear. Lines without events are left out, and the company
        ' is taken from eo.idEmpresa. porcentajeCantidad and porcentajeCuantia are the constant
        ' 0.1 in every row, and no share of the total is computed here. COUNT counts every event,
        ' while SUM skips null amounts. A line with events of 100, 250 and one with no amount
        ' gives cantidadEventos 3 and totalCuantia 350. If all of a line's amounts are null,
        ' totalCuantia is null.
        comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea," & _
              "COUNT (eo.idEventoOperativo) AS cantidadEventos, " & _
              "0.1 as porcentajeCantidad, " & _
              "SUM( eo.cuantiaMonedaLegal) AS totalCuantia , " & _
              "0.1 as porcentajeCuantia " & _
          "FROM LineaOperativa lo, EventoOperativo eo " & _
          "WHERE(lo.idLineaOperativa = eo.idLineaOperativa) AND " & _
              "eo.idEmpresa = @idEmpresa AND " & _
              "eo.inactivo IS NULL " & _
          "GROUP BY lo.idLineaOperativa, " & _
              "lo.nombreLinea " & _
          "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(0)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)
        Return ds
    End Function

    '''<summary>Obtiene un DataSet con la información a mostrarse en el Reporte de Cantidad y Cuantía de Eventos por Línea Operativa.</summary>
    '''<param name ="idEmpresa">Identificador único de la empresa</param>
    '''<returns>DataSet de Business Object con la información a mostrarse en el Reporte de Cantidad y Cuantía de Eventos por Línea Operativa</returns>
    Public Function ReporteCantidadCuantiaPorLineaOperativa_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo Implements IDaoLineaOperativa.ReporteCantidadCuantiaPorLineaOperativa_Detalle
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet
        Dim dsEo As New DsEventoOperativo

         ' The INNER JOINs to CategoriaRiesgo, Divisa, TipoPerdida and Areaorganizacional drop any
         ' event that lacks one of them. The summary joins only LineaOperativa, so a line's detail
         ' can hold fewer rows than its cantidadEventos. The LEFT JOINs keep events with no
         ' office; nombreOficina, creadaPorUsuario and nombreZona are then null. nombreZona is
         ' also null when the office has no zone.
         comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea, " & _
              "eo.idEventoOperativo, " & _
              "eo.descripcionEvento, " & _
              "eo.fechaInicio, " & _
              "eo.fechaFin, " & _
              "eo.fechaDescubrimiento, " & _
              "eo.fechaContabilizacion, " & _
              "d.nombreDivisa, " & _
              "eo.cuantiaMonedaExtranjera, " & _
              "eo.cuantiaMonedaLegal, " & _
              "eo.cuantiaRecuperada, " & _
              "eo.cuantiaRecuperadaPorSeguro, " & _
              "tp.descripcionTipo,cr.descripcionCategoria , " & _
              "ao.nombreArea, " & _
              "o.nombreOficina, " & _
              "o.creadaPorUsuario, " & _
              "zg.nombreZona, " & _
              "eo.detalleEvento " & _
        "FROM CategoriaRiesgo cr  INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
              "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
              "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
              "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
              "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
              "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
              "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
        "WHERE eo.idEmpresa = @idEmpresa AND " & _
              "eo.inactivo IS NULL " & _
        "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(0)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)
        ' Merge matches columns by name, so the column order in the SELECT does not matter.
        dsEo.TblEventoOperativo.Merge(ds.Tables(0))
        Return dsEo

    End Function

    ''' <summary>Actualiza el usuario que registra una linea operativa.</summary>
    ''' <param name="idLineaOperativa">Identificador único de la Línea Operativa</param>
    ''' <param name="idUsuario">Identificador único del usuario actualizado</param>
    Public Sub ActualizarUsuario(ByVal idLineaOperativa As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) Implements IDaoLineaOperativa.ActualizarUsuario
        ' Only idUsuario changes; the other columns of the line are kept.
        Dim comando As String = "UPDATE LineaOperativa SET " & _
                                  "idUsuario = @idUsuario " & _
                                  "WHERE idLineaOperativa = @idLineaOperativa"

        Dim params As CmdParameter() = New CmdParameter(1) {}


        params(0) = New CmdParameter("@idLineaOperativa", idLineaOperativa)
        params(1) = New CmdParameter("@idUsuario", idUsuario)

        db.ExecuteCommand(comando, CommandType.Text, params)
    End Sub

    '''<summary>Obtiene la información de detalle del Reporte de Cantidad y Cuantía de Pérdidas por Línea Operativa por Período de Tiempo.</summary>
    '''<param name ="IdEmpresa">Identificador de la empresa</param>
    '''<param name ="FechaDesde">Fecha desde de análisis</param>
    '''<param name ="FechaHasta">Fecha Hasta de análisis</param>
    '''<returns> DsEventoOperativo con la información a mostrarse en el Reporte de Cantidad y Cuantía de Pérdidas por Línea Operativa por Período de Tiempo. </returns>
    Public Function ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo Implements IDaoLineaOperativa.ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_Detalle

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet
        Dim dsEo As New DsEventoOperativo

        ' Same joins as the undated detail, plus the date filter. The filter must match the one in
        ' ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_General for detail and totals to
        ' cover the same events.
        comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea, " & _
              "eo.idEventoOperativo, " & _
              "eo.descripcionEvento, " & _
              "eo.fechaInicio, " & _
              "eo.fechaFin, " & _
              "eo.fechaDescubrimiento, " & _
              "eo.fechaContabilizacion, " & _
              "eo.detalleEvento, " & _
              "d.nombreDivisa, " & _
              "eo.cuantiaMonedaExtranjera, " & _
              "eo.cuantiaMonedaLegal, " & _
              "eo.cuantiaRecuperada, " & _
              "eo.cuantiaRecuperadaPorSeguro, " & _
              "tp.descripcionTipo,cr.descripcionCategoria , " & _
              "ao.nombreArea, " & _
              "o.nombreOficina, " & _
              "o.creadaPorUsuario, " & _
              "zg.nombreZona " & _
        "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
              "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
              "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
              "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
              "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
              "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
              "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
        "WHERE eo.idEmpresa = @idEmpresa AND " & _
              "eo.inactivo IS NULL AND " & _
              "eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta " & _
        "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(2)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        params(1) = New CmdParameter("@FechaDesde", FechaDesde)
        params(2) = New CmdParameter("@FechaHasta", FechaHasta)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)

        dsEo.TblEventoOperativo.Merge(ds.Tables(0))
        Return dsEo

    End Function

    '''<summary>Obtiene la información general del Reporte de Cantidad y Cuantía de Pérdidas por Línea Operativa por Período de Tiempo.</summary>
    '''<param name ="IdEmpresa">Identificador de la empresa</param>
    '''<param name ="FechaDesde">Fecha desde de análisis</param>
    '''<param name ="FechaHasta">Fecha Hasta de análisis</param>
    '''<returns> Dataset con la información a mostrarse en el Reporte de Cantidad y Cuantía de Pérdidas por Línea Operativa por Período de Tiempo. </returns>
    Public Function ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet Implements IDaoLineaOperativa.ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_General
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet

        ' BETWEEN is inclusive at both ends. If fechaInicio carries a time of day, a FechaHasta at
        ' midnight leaves out later events on that date. A FechaDesde after FechaHasta returns no
        ' rows. The grouping and the constant 0.1 columns are as in
        ' ReporteCantidadCuantiaPorLineaOperativa_Resumen.
        comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea," & _
              "COUNT (eo.idEventoOperativo) AS cantidadEventos, " & _
              "0.1 as porcentajeCantidad, " & _
              "SUM( eo.cuantiaMonedaLegal) AS totalCuantia , " & _
              "0.1 as porcentajeCuantia " & _
        "FROM LineaOperativa lo, EventoOperativo eo " & _
        "WHERE(lo.idLineaOperativa = eo.idLineaOperativa) AND " & _
              "eo.idEmpresa = @IdEmpresa AND " & _
              "eo.inactivo IS NULL AND " & _
              "eo.fechaInicio BETWEEN @FechaDesde AND @FechaHasta " & _
        "GROUP BY lo.idLineaOperativa, " & _
              "lo.nombreLinea " & _
        "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(2)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        params(1) = New CmdParameter("@FechaDesde", FechaDesde)
        params(2) = New CmdParameter("@FechaHasta", FechaHasta)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)
        Return ds

    End Function

    '''<summary>Obtiene la información de detalle del reporte de cantidad y cuantía por línea operativa por rango de cuantías.</summary>
    '''<param name ="IdEmpresa">Identificador de la empresa</param>
    '''<param name ="RangoDesde">Rango desde de análisis</param>
    '''<param name ="RangoHasta">Rango Hasta de análisis</param>
    '''<returns> DsEventoOperativo con la información del detalle del reporte de cantidad y cuantía por línea operativa por rango de cuantías</returns>
    Public Function ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo Implements IDaoLineaOperativa.ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_Detalle
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet
        Dim dsEo As New DsEventoOperativo

        ' The amount filter must match the one in
        ' ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_General for detail and totals to
        ' cover the same events.
        comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea, " & _
              "eo.idEventoOperativo, " & _
              "eo.descripcionEvento, " & _
              "eo.fechaInicio, " & _
              "eo.fechaFin, " & _
              "eo.fechaDescubrimiento, " & _
              "eo.fechaContabilizacion, " & _
              "eo.detalleEvento, " & _
              "d.nombreDivisa, " & _
              "eo.cuantiaMonedaExtranjera, " & _
              "eo.cuantiaMonedaLegal, " & _
              "eo.cuantiaRecuperada, " & _
              "eo.cuantiaRecuperadaPorSeguro, " & _
              "tp.descripcionTipo,cr.descripcionCategoria , " & _
              "ao.nombreArea, " & _
              "o.nombreOficina, " & _
              "o.creadaPorUsuario, " & _
              "zg.nombreZona " & _
        "FROM CategoriaRiesgo cr INNER JOIN EventoOperativo eo ON cr.idCategoriaRiesgo = eo.idCategoriaRiesgo " & _
              "INNER JOIN Divisa d ON eo.idDivisa = d.idDivisa " & _
              "INNER JOIN TipoPerdida tp ON eo.idTipoPerdida = tp.idTipoPerdida " & _
              "INNER JOIN LineaOperativa lo ON eo.idLineaOperativa= lo.idLineaOperativa " & _
              "INNER JOIN Areaorganizacional ao ON eo.idArea = ao.idArea " & _
              "LEFT JOIN Oficina o ON eo.idOficina = o.idOficina " & _
              "LEFT JOIN ZonaGeografica zg ON o.idZona= zg.idZona " & _
        "WHERE eo.idEmpresa = @idEmpresa AND " & _
              "eo.inactivo IS NULL AND " & _
              "eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta " & _
        "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(2)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        params(1) = New CmdParameter("@RangoDesde", RangoDesde)
        params(2) = New CmdParameter("@RangoHasta", RangoHasta)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)

        dsEo.TblEventoOperativo.Merge(ds.Tables(0))
        Return dsEo
    End Function

    '''<summary>Obtiene la información general del reporte de cantidad y cuantía por línea operativa por rango de cuantías.</summary>
    '''<param name ="IdEmpresa">Identificador de la empresa</param>
    '''<param name ="RangoDesde">Rango desde de análisis</param>
    '''<param name ="RangoHasta">Rango Hasta de análisis</param>
    '''<returns> Dataset con la información general para el reporte de cantidad y cuantía por línea operativa por rango de cuantías</returns>
    Public Function ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet Implements IDaoLineaOperativa.ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_General
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim comando As String
        Dim params As CmdParameter()
        Dim ds As DataSet

        ' The range applies to cuantiaMonedaLegal only and is inclusive at both ends. With 100 to
        ' 500, amounts of exactly 100 and 500 count. Events with a null amount never match, and a
        ' RangoDesde above RangoHasta returns no rows.
        comando = "SELECT lo.idLineaOperativa, " & _
              "lo.nombreLinea," & _
              "COUNT (eo.idEventoOperativo) AS cantidadEventos, " & _
              "0.1 as porcentajeCantidad, " & _
              "SUM( eo.cuantiaMonedaLegal) AS totalCuantia , " & _
              "0.1 as porcentajeCuantia " & _
        "FROM LineaOperativa lo, EventoOperativo eo " & _
        "WHERE(lo.idLineaOperativa = eo.idLineaOperativa) AND " & _
              "eo.idEmpresa = @IdEmpresa AND " & _
              "eo.inactivo IS NULL AND " & _
              "eo.cuantiaMonedaLegal BETWEEN @RangoDesde AND @RangoHasta " & _
        "GROUP BY lo.idLineaOperativa, " & _
              "lo.nombreLinea " & _
        "ORDER BY lo.idLineaOperativa"

        ds = New DataSet
        ReDim params(2)
        params(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        params(1) = New CmdParameter("@RangoDesde", RangoDesde)
        params(2) = New CmdParameter("@RangoHasta", RangoHasta)

        'Query para Business Object
        db.ExecuteQuery(ds, comando, CommandType.Text, params)

        Return ds
    End Function

End Class
End Namespace
