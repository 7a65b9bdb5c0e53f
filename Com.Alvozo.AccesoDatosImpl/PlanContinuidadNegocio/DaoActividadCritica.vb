' Reads, saves and links the critical activities of a company: the activities themselves, their
' links to organizational areas and their links to continuity requirements. Every read method gets
' its own database object from the locator. It runs a parameterized SQL query into an untyped
' DataSet and merges that first table into the matching typed dataset table, which it returns.
' Every write method instead takes the IDataBase from its caller, so several writes can run
' against the same database object. GuardarActividad chooses between insert and update from the
' first row's id, and an insert writes the new identity back into that row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio
Public Class DaoActividadCritica
    Implements Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica

    ''' <summary>
    ''' Returns every activity of the given company with all its columns. The typed dataset is
    ''' created here whatever the query finds, so an unknown company gives an empty
    ''' TblActividadCritica rather than Nothing.
    ''' </summary>
    Public Function ConsultarActividadesCriticasPorEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsActividadCritica _
        Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarActividadesCriticasPorEmpresa


        ' The database comes from the service locator on each call, not from the caller, so this
        ' read does not share the IDataBase that the write methods receive.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT * FROM ActividadCritica " + _
              "WHERE idEmpresa = @idEmpresa "

        Dim ds As New DsActividadCritica
        ' The raw result lands in an untyped DataSet first. DataTable.Merge then copies its rows
        ' into the typed table, matching columns by name and, with the default missing-schema
        ' action, adding any result column the typed table lacks.
        Dim dsTemp As New DataSet

        ' In VB the bound is the upper index, so paramList(0) holds exactly one parameter and
        ' paramList(1) holds two.
        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ' Only the first table of the result is used, which is enough because the SQL has a single
        ' SELECT.
        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Looks up an id only within the given company, so an id that belongs to another company
    ''' returns an empty table; ConsultarActividadCriticaPorId does the same lookup without this
    ''' restriction.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorIdentificadorParaBusqueda(ByVal idActividadCritica As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsActividadCritica _
        Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarActividadCriticaPorIdentificadorParaBusqueda
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT * FROM ActividadCritica " + _
              "WHERE idEmpresa = @idEmpresa " + _
              "AND idActividadCritica = @idActividadCritica " 

        Dim ds As New DsActividadCritica
        Dim dsTemp As New DataSet

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Substring search on the description, limited to one company; it can return any number of
    ''' rows.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorDescripcionParaBusqueda(ByVal descripcionActividad As String, ByVal idEmpresa As Integer) As LogicaNegocio.DsActividadCritica _
        Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarActividadCriticaPorDescripcionParaBusqueda
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT * FROM ActividadCritica " + _
              "WHERE idEmpresa = @idEmpresa " + _
              "AND descripcionActividad like @descripcionActividad "

        Dim ds As New DsActividadCritica
        Dim dsTemp As New DataSet

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)
        ' The value is wrapped in % on both sides, so "pago" becomes "%pago%" and also matches
        ' "Control de pagos". A Nothing description concatenates as empty and gives "%%", which
        ' matches every activity of the company. Any % or _ typed by the user still acts as a LIKE
        ' wildcard.
        paramList(1) = New CmdParameter("@descripcionActividad", "%" + descripcionActividad + "%")

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds
    End Function


    ''' <summary>
    ''' Looks up by id alone, with no company filter, so it can return an activity of any company.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorId(ByVal idActividadCritica As Integer) As LogicaNegocio.DsActividadCritica _
        Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarActividadCriticaPorId
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT * FROM ActividadCritica " + _
              "WHERE idActividadCritica = @idActividadCritica "

        Dim ds As New DsActividadCritica
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Uses exact equality on the description rather than LIKE. A caller can therefore tell whether
    ''' this company already has an activity with exactly this description before saving another
    ''' one.
    ''' </summary>
    Public Function ConsultarActividadPorNombreAndIdEmpresaParaGuardarActividad(ByVal idEmpresa As Integer, ByVal descripcionActividad As String) As LogicaNegocio.DsActividadCritica _
     Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarActividadPorNombreAndIdEmpresaParaGuardarActividad

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT * FROM ActividadCritica " + _
              "WHERE idEmpresa = @idEmpresa AND descripcionActividad = @descripcionActividad "


        Dim ds As New DsActividadCritica
        Dim dsTemp As New DataSet

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramList(1) = New CmdParameter("@descripcionActividad", descripcionActividad)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Saves only the first row of the dataset and ignores any other rows. The result is the row's
    ''' id: the new identity for an insert, the existing id for an update. An empty table makes the
    ''' TblActividadCritica(0) access fail before any SQL runs.
    ''' </summary>
    Public Function GuardarActividad(ByVal actividad As LogicaNegocio.DsActividadCritica, _
                                     ByVal db As AccesoDatos.IDataBase) As Integer _
                                     Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.GuardarActividad

        ' The null test must come before idActividadCritica is read, because the typed getter
        ' throws on a DBNull value. A null id or an id of 0 or less leads to an insert; for
        ' example, id 0 inserts and id 17 updates row 17.
        If actividad.TblActividadCritica(0).IsidActividadCriticaNull = False Then
            ' El objeto existe, se debe actualizar 
            If (actividad.TblActividadCritica(0).idActividadCritica > 0) Then

                Return ActualizarActividadCritica(actividad, db)
            Else
                ' No existe actividad critica, se debe insertar 
                Return InsertarActividadCritica(actividad, db)
            End If
        Else

            ' El objeto no existe, o no posee Id, se debe insertar 
            Return InsertarActividadCritica(actividad, db)
        End If

    End Function

    ''' <summary>
    ''' Inserts the first row and returns the identity the database generated for it. The INSERT and
    ''' the SELECT run as one batch, so SCOPE_IDENTITY reports the id created by this INSERT and not
    ''' one produced elsewhere.
    ''' </summary>
    Private Function InsertarActividadCritica(ByVal actividad As LogicaNegocio.DsActividadCritica, _
                                              ByVal db As AccesoDatos.IDataBase) As Integer
        Dim sql As String
        sql = "INSERT INTO ActividadCritica (" + _
          "	idEmpresa," + _
          "	descripcionActividad," + _
          "	detalleActividad," + _
          " idUsuario) " + _
          "VALUES(" + _
          "	@idEmpresa," + _
          "	@descripcionActividad," + _
          "	@detalleActividad, " + _
            "@idUsuario); " + _
            "SELECT SCOPE_IDENTITY();"

        ' The four values are read straight from the typed row. If any of those columns is DBNull,
        ' its typed getter throws before the command is sent.
        Dim paramList(3) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", actividad.TblActividadCritica(0).idEmpresa)
        paramList(1) = New CmdParameter("@descripcionActividad", actividad.TblActividadCritica(0).descripcionActividad)
        paramList(2) = New CmdParameter("@detalleActividad", actividad.TblActividadCritica(0).detalleActividad)
        paramList(3) = New CmdParameter("@idUsuario", actividad.TblActividadCritica(0).idUsuario)

        ' ExecuteScalar returns the single value produced by the trailing SELECT. SCOPE_IDENTITY
        ' yields a numeric value, which CInt turns into an Integer.
        Dim id As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, paramList))
        ' The new id is written back into the caller's row. A later GuardarActividad on the same
        ' dataset then sees a positive id and updates instead of inserting a second copy.
        actividad.TblActividadCritica(0).idActividadCritica = id
        Return id
    End Function

    ''' <summary>
    ''' Overwrites all four data columns, including idEmpresa, for the row whose id is in the
    ''' dataset. It returns that id without checking how many rows changed, so a positive id that
    ''' does not exist updates nothing and is still returned.
    ''' </summary>
    Private Function ActualizarActividadCritica(ByVal actividad As LogicaNegocio.DsActividadCritica, _
                                                ByVal db As AccesoDatos.IDataBase) As Integer
        Dim sql As String
        sql = "UPDATE ActividadCritica " + _
                      "SET idEmpresa = @idEmpresa, " + _
                      "descripcionActividad = @descripcionActividad, " + _
                      "detalleActividad = @detalleActividad, " + _
                      "idUsuario = @idUsuario " + _
                      "WHERE idActividadCritica = @idActividadCritica"
        Dim paramList(4) As CmdParameter
        paramList(0) = New CmdParameter("@idActividadCritica", actividad.TblActividadCritica(0).idActividadCritica)
        paramList(1) = New CmdParameter("@idEmpresa", actividad.TblActividadCritica(0).idEmpresa)
        paramList(2) = New CmdParameter("@descripcionActividad", actividad.TblActividadCritica(0).descripcionActividad)
        paramList(3) = New CmdParameter("@detalleActividad", actividad.TblActividadCritica(0).detalleActividad)
        paramList(4) = New CmdParameter("@idUsuario", actividad.TblActividadCritica(0).idUsuario)

        db.ExecuteCommand(sql, CommandType.Text, paramList)
        Return actividad.TblActividadCritica(0).idActividadCritica
    End Function


    ''' <summary>
    ''' Lists the areas linked to one activity, ordered by idArea. The join on ao.idEmpresa =
    ''' ac.idEmpresa drops any link to an area that belongs to a different company from the
    ''' activity. Only three columns of TblActividadArea are filled.
    ''' </summary>
    Public Function ConsultarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer) As LogicaNegocio.DsActividadArea Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarAreasAsociadasAActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT ao.idArea, ao.nombreArea, ac.idActividadCritica " + _
              "FROM ActividadArea aa, AreaOrganizacional ao, ActividadCritica ac " + _
              "WHERE ac.idActividadCritica = @idActividadCritica " + _
              "AND ac.idActividadCritica = aa.idActividadCritica " + _
              "AND aa.idArea = ao.idArea " + _
              "AND ao.idEmpresa = ac.idEmpresa " + _
              "ORDER BY ao.idArea"
        Dim ds As New DsActividadArea
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadArea.Merge(dsTemp.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Returns the company's areas that are not yet linked to the activity, for offering new links.
    ''' Areas whose idTipoArea is NULL are never offered, although
    ''' ConsultarAreasAsociadasAActividadClave would still list such an area if it were already
    ''' linked.
    ''' </summary>
    Public Function ConsultarAreasDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As LogicaNegocio.DsAreaOrganizacional Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarAreasDeEmpresaSinAsociarAActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        ' NOT EXISTS keeps an area unless a link row with this very activity exists. For example,
        ' an area linked only to activity 5 is still offered when the activity is 8.
        sql = "SELECT ao.idArea, ao.nombreArea " + _
              "FROM AreaOrganizacional ao " + _
              "WHERE ao.idEmpresa = @idEmpresa " + _
              "AND ao.idTipoArea IS NOT NULL " + _
              "AND NOT EXISTS " + _
                "(select 1  " + _
                "FROM ActividadArea aa " + _
                "WHERE aa.idArea = ao.idArea " + _
                "AND aa.idActividadCritica = @idActividadCritica) " + _
                "ORDER BY ao.idArea"

        Dim ds As New DsAreaOrganizacional
        Dim dsTemp As New DataSet

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblAreaOrganizacional.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Adds one area–activity link on the caller's database object. This method does no duplicate
    ''' check of its own. Taking idArea from ConsultarAreasDeEmpresaSinAsociarAActividadClave is
    ''' what keeps an existing pair out.
    ''' </summary>
    Public Sub EstablecerRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer, _
                                                    ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.EstablecerRelacionActividadClaveArea
        Dim sql As String
        sql = "INSERT INTO ActividadArea (" + _
             "	idArea," + _
             "	idActividadCritica) " + _
             "VALUES(" + _
             "	@idArea," + _
             "	@idActividadCritica); " + _
               "SELECT SCOPE_IDENTITY(); "


        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idArea", idArea)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteCommand(sql, CommandType.Text, paramList)

    End Sub
    ''' <summary>
    ''' Removes only the link that matches both ids. The affected-row count is not inspected, so a
    ''' pair that does not exist passes silently.
    ''' </summary>
    Public Sub EliminarRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.EliminarRelacionActividadClaveArea
        Dim sql As String

        sql = "DELETE FROM ActividadArea" & _
                  " WHERE	idArea = @idArea AND idActividadCritica= @idActividadCritica "
        
        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idArea", idArea)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteCommand(sql, CommandType.Text, paramList)


    End Sub

    ''' <summary>
    ''' Report of every activity–area link whose area belongs to the company; the company filter
    ''' applies to the area side only. Rows come ordered by activity and then by area, so all areas
    ''' of one activity are consecutive. The inner joins leave out areas and activities that have no
    ''' link.
    ''' </summary>
    Public Function ReporteRelacionesActividadesAreas(ByVal IdEmpresa As Integer) As LogicaNegocio.DsActividadArea Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ReporteRelacionesActividadesAreas
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT aa.idActividadCritica, ac.descripcionActividad, ao.idArea, ao.nombreArea, ao.descripcionArea " + _
        "FROM AreaOrganizacional ao, ActividadArea aa, ActividadCritica ac " + _
        "WHERE ao.idEmpresa = @idEmpresa " + _
        "AND ao.idArea = aa.idArea " + _
        "AND aa.idActividadCritica = ac.idActividadCritica " + _
        "ORDER BY ac.idActividadCritica, ao.idArea"
       
        Dim ds As New DsActividadArea
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", IdEmpresa)
       
        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadArea.Merge(dsTemp.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Lists the requirements linked to one activity, ordered by idRequerimientoBcp. Unlike the
    ''' area query, it does not check that the requirement and the activity share a company.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAActividadClave(ByVal idActividadCritica As Integer) As LogicaNegocio.DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarRequerimientosAsociadosAActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento, a.idActividadCritica " + _
              "FROM RequerimientoBcp r, ActividadCritica a, ActividadRequerimiento ar " + _
              "WHERE a.idActividadCritica = @idActividadCritica " + _
              "AND a.idActividadCritica = ar.idActividadCritica " + _
              "AND ar.idRequerimientoBcp = r.idRequerimientoBcp " + _
              "ORDER BY r.idRequerimientoBcp"
        Dim ds As New DsRequerimientoBcp
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblRequerimientoBcp.Merge(dsTemp.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Removes one requirement–activity link matched on both ids. A pair that does not exist
    ''' deletes nothing and raises no error here.
    ''' </summary>
    Public Sub EliminarRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.EliminarRelacionActividadClaveRequerimiento
        Dim sql As String
        sql = "DELETE FROM ActividadRequerimiento " + _
                  "WHERE	idRequerimientoBcp = @idRequerimientoBcp AND idActividadCritica= @idActividadCritica "

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteCommand(sql, CommandType.Text, paramList)
    End Sub

    ''' <summary>
    ''' Complement of ConsultarRequerimientosAsociadosAActividadClave within one company: it returns
    ''' requirements with no link row for this activity. Requirements have no extra filter like the
    ''' idTipoArea condition used for areas.
    ''' </summary>
    Public Function ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As LogicaNegocio.DsRequerimientoBcp Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT r.idRequerimientoBcp, r.descripcionRequerimiento " + _
              "FROM RequerimientoBcp r " + _
              "WHERE r.idEmpresa = @idEmpresa " + _
              "AND NOT EXISTS (" + _
              "select 1 " + _
              "FROM ActividadRequerimiento ar " + _
              "WHERE ar.idRequerimientoBcp = r.idRequerimientoBcp " + _
              "AND ar.idActividadCritica = @idActividadCritica) " + _
              "ORDER BY r.idRequerimientoBcp"
        Dim ds As New DsRequerimientoBcp
        Dim dsTemp As New DataSet

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblRequerimientoBcp.Merge(dsTemp.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Adds one requirement–activity link on the caller's database object. As with areas, avoiding
    ''' duplicates rests on the ids coming from the not-yet-linked list.
    ''' </summary>
    Public Sub EstablecerRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer, _
                                                    ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.EstablecerRelacionActividadClaveRequerimiento
        Dim sql As String
        sql = "INSERT INTO ActividadRequerimiento (" + _
             "	idRequerimientoBcp," + _
             "	idActividadCritica) " + _
             "VALUES(" + _
             "	@idRequerimientoBcp," + _
             "	@idActividadCritica); " + _
               "SELECT SCOPE_IDENTITY(); "

        Dim paramList(1) As CmdParameter
        paramList(0) = New CmdParameter("@idRequerimientoBcp", idRequerimientoBcp)
        paramList(1) = New CmdParameter("@idActividadCritica", idActividadCritica)

        db.ExecuteCommand(sql, CommandType.Text, paramList)

    End Sub

    ''' <summary>
    ''' Report of activity–requirement links filtered by the requirement's company, ordered by
    ''' activity and then requirement. Requirements without links are absent because of the inner
    ''' joins.
    ''' </summary>
    Public Function ReporteRelacionesActividadesRequerimientos(ByVal IdEmpresa As Integer) As LogicaNegocio.DsActividadRequerimiento Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ReporteRelacionesActividadesRequerimientos
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim sql As String
        sql = "SELECT ac.idActividadCritica, ac.descripcionActividad, rb.idRequerimientoBcp, rb.descripcionRequerimiento, rb.detalleRequerimiento " + _
        "FROM RequerimientoBcp rb, ActividadRequerimiento ar, ActividadCritica ac " + _
        "WHERE rb.idEmpresa = @idEmpresa " + _
        "AND rb.idRequerimientoBcp = ar.idRequerimientoBcp " + _
        "AND ar.idActividadCritica = ac.idActividadCritica " + _
        "ORDER BY ac.idActividadCritica, rb.idRequerimientoBcp"
        Dim ds As New DsActividadRequerimiento
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idEmpresa", IdEmpresa)

        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)
        ds.TblActividadRequerimiento.Merge(dsTemp.Tables(0))

        Return ds

    End Function
    ''' <summary>
    ''' Finds the activity referenced by a PlanMejoramientoBcp row through its idActividadCritica
    ''' column. Only the id and description are selected, so the other columns of the typed rows
    ''' stay null. Reading those columns through their typed properties would throw.
    ''' </summary>
    Public Function ConsultarDatosActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer) As LogicaNegocio.DsActividadCritica _
        Implements AccesoDatos.PlanContinuidadNegocio.IDaoActividadCritica.ConsultarDatosActividadPorIdPlanMejoramientoBcp

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sql As String

        sql = "SELECT a.idActividadCritica, a.descripcionActividad" + _
              " FROM ActividadCritica a, PlanMejoramientoBcp p" + _
              " WHERE p.idPlanMejoramientoBcp = @idPlanMejoramientoBcp" + _
              " AND p.idActividadCritica = a.idActividadCritica"

        Dim ds As New DsActividadCritica
        Dim dsTemp As New DataSet

        Dim paramList(0) As CmdParameter
        paramList(0) = New CmdParameter("@idPlanMejoramientoBcp", idPlanMejoramientoBcp)

        ' A plan id that does not exist, or a plan whose activity id matches no activity, leaves
        ' the merged table with no rows.
        db.ExecuteQuery(dsTemp, sql, CommandType.Text, paramList)

        ds.TblActividadCritica.Merge(dsTemp.Tables(0))

        Return ds

    End Function

End Class
End Namespace
