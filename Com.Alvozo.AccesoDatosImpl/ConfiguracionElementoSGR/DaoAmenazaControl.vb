' Stores and reads AmenazaControl rows, which link an Amenaza to a Control, through the typed
' DsAmenazaControl dataset. GuardarAmenazaControl saves the first row of TblAmenazaControl. It
' inserts when idAmenazaControl is null or not positive, updates otherwise, and writes a new key
' back into that row. Writes, the delete and the two ConDb queries run on an IDataBase given by
' the caller; the other queries and the count get one from LocalizadorAccesoDatos. Every query
' merges its first result table into a new DsAmenazaControl, and some join Control, Amenaza,
' Empresa and description tables to add readable text to each link.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
''' <summary>
''' Holds no fields; all data travels in the datasets and IDataBase instances passed to each call.
''' </summary>
Public Class DaoAmenazaControl
    Implements IDaoAmenazaControl

#Region "Guardar AmenazaControl"
    ''' <summary>
    ''' Only row 0 is saved. An idAmenazaControl that is null, 0 or negative leads to an insert,
    ''' while 7 leads to an update of link 7. Both paths return the link's key, and an empty table
    ''' throws on the index access.
    ''' </summary>
    Public Function GuardarAmenazaControl(ByVal amenazaControl As DsAmenazaControl, _
                                          ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoAmenazaControl.GuardarAmenazaControl
        ' Checked before reading idAmenazaControl, because reading a DBNull value from a typed row
        ' throws.
        If Not amenazaControl.TblAmenazaControl(0).IsidAmenazaControlNull Then
            If amenazaControl.TblAmenazaControl(0).idAmenazaControl > 0 Then
                Return ActualizarAmenazaControl(amenazaControl, db)
            Else
                Return InsertarAmenazaControl(amenazaControl, db)
            End If
        Else
            Return InsertarAmenazaControl(amenazaControl, db)
        End If
    End Function
#End Region

#Region "Insertar AmenazaControl"
    ''' <summary>
    ''' Guarda todos los datos de una instancia TblAmenazaControl
    ''' </summary>
    Private Function InsertarAmenazaControl(ByVal amenazaControl As LogicaNegocio.DsAmenazaControl, _
                                            ByVal db As AccesoDatos.IDataBase) As Integer
        ' The batch inserts the pair and then selects SCOPE_IDENTITY, the key generated by this
        ' INSERT, as the scalar result. ConsultarAmenazaControlPoridAmenazaAndidControl or its
        ' ConDb form shows whether a link for the pair already exists.
        Dim strComando As String = _
            "INSERT INTO AmenazaControl (" & _
            vbTab & "idAmenaza," & _
            vbTab & "idControl" & _
            ") VALUES(" & _
            vbTab & "@idAmenaza," & _
            vbTab & "@idControl" & _
            "); SELECT SCOPE_IDENTITY(); "

        ' Two slots, indices 0 and 1, one for each placeholder.
        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", amenazaControl.TblAmenazaControl(0).idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@idControl", amenazaControl.TblAmenazaControl(0).idControl)

        ' SCOPE_IDENTITY comes back as a numeric value; CInt turns it into the Integer key, so 12D
        ' becomes 12.
        Dim idAmenazaControl As Integer = CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
        ' Storing the key in the row makes a second GuardarAmenazaControl on the same dataset take
        ' the update path.
        amenazaControl.TblAmenazaControl(0).idAmenazaControl = idAmenazaControl

        Return idAmenazaControl
    End Function

#End Region

#Region "Actualizar AmenazaControl"
    ''' <summary>
    ''' Actualiza todos los datos de un objeto TblAmenazaControl
    ''' </summary>
    Private Function ActualizarAmenazaControl(ByVal amenazaControl As LogicaNegocio.DsAmenazaControl, _
                                              ByVal db As AccesoDatos.IDataBase) As Integer

        ' Re-points an existing link to another Amenaza or Control. The key itself stays the same,
        ' so EstudioAmenazaControl rows that refer to this idAmenazaControl still refer to it.
        Dim strComando As String = _
            "UPDATE AmenazaControl SET " & _
            "idAmenaza = @idAmenaza, " & _
            "idControl = @idControl " & _
            "WHERE idAmenazaControl = @idAmenazaControl"

        ' Three slots, indices 0 to 2: the WHERE key first, then the two SET values.
        Dim params(2) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenazaControl", amenazaControl.TblAmenazaControl(0).idAmenazaControl)
        params(1) = New AccesoDatos.CmdParameter("@idAmenaza", amenazaControl.TblAmenazaControl(0).idAmenaza)
        params(2) = New AccesoDatos.CmdParameter("@idControl", amenazaControl.TblAmenazaControl(0).idControl)

        ' If no row has this key, nothing changes and the method still returns the key from the
        ' row.
        db.ExecuteCommand(strComando, CommandType.Text, params)

        Return amenazaControl.TblAmenazaControl(0).idAmenazaControl
    End Function
#End Region

#Region "Consultar TblAmenazaControl por idAmenazaControl"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por id
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridAmenazaControl(ByVal idAmenazaControl As Integer) As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridAmenazaControl
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Looks up a single link by its key; an unknown key gives an empty TblAmenazaControl, not
        ' Nothing.
        Dim strComando As String = "SELECT * FROM AmenazaControl WHERE idAmenazaControl = @idAmenazaControl "

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl
        Dim ds As New DataSet

        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenazaControl", idAmenazaControl)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Consultar TblAmenazaControl por idAmenaza"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por idAmenaza
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridAmenaza(ByVal idAmenaza As Integer) As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridAmenaza
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The join with Control returns only idControl, descripcionControl and idAmenazaControl,
        ' so other TblAmenazaControl columns, idAmenaza included, stay unfilled. Links whose
        ' idControl has no Control row are left out.
        Dim strComando As String = "SELECT c.idControl, c.descripcionControl, ac.idAmenazaControl FROM Control c,AmenazaControl ac WHERE ac.idAmenaza = @idAmenaza AND ac.idControl = c.idControl"

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl
        Dim ds As New DataSet

        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        ' descripcionControl belongs to Control. DataTable.Merge adds missing columns by default,
        ' so it reaches the returned table.
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Consultar TblAmenazaControl por idEmpresa"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por idEmpresa
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridEmpresa
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The comma joins with WHERE conditions act as inner joins. A link appears only if its
        ' Amenaza belongs to idEmpresa and its Control has matching TipoControl, ClaseControl and
        ' EfectividadControl rows, each with a DescripcionModificada. DescripcionModificada is
        ' joined three times under separate aliases so that one row carries three texts. Without
        ' an ORDER BY, the database decides the row order.
        Dim strComando As String = "SELECT c.idControl, c.descripcionControl, c.detalleControl, ac.idAmenazaControl, a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza, e.nombreEmpresa, dmtc.texto AS descripcionTipo, dmcc.texto AS descripcionClase, dmec.texto AS descripcionEfectividad " & _
                                   "FROM Control c,AmenazaControl ac, Amenaza a, Empresa e,TipoControl tc, DescripcionModificada dmtc, ClaseControl cc," & _
                                   "DescripcionModificada dmcc, EfectividadControl ec," & _
                                   "DescripcionModificada dmec " & _
                                   "WHERE a.idEmpresa = @idEmpresa AND ac.idAmenaza = a.idAmenaza AND ac.idControl = c.idControl AND e.idEmpresa = a.idEmpresa AND tc.idTipo = c.idTipo AND dmtc.idDescripcion = tc.idDescripcion AND cc.idClase = c.idClase AND dmcc.idDescripcion = cc.idDescripcion AND ec.idEfectividadControl = c.idEfectividadControl AND dmec.idDescripcion = ec.idDescripcion "

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl

        Dim ds As New DataSet
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        ' The joined columns, such as nombreEmpresa and the three description aliases, are added
        ' to the typed table by Merge if it lacks them.
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region


#Region "Consultar TblAmenazaControl por idAmenaza and idcontrol"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por idAmenaza and idcontrol
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridAmenazaAndidControl(ByVal idAmenaza As Integer, _
                                                                    ByVal idControl As Integer) _
        As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControl
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Finds the link between one Amenaza and one Control. An empty result means the two are
        ' not linked.
        Dim strComando As String = _
            "SELECT * FROM AmenazaControl " & _
            "WHERE idAmenaza = @idAmenaza  AND idControl = @idControl "

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl
        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@idControl", idControl)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Eliminar AmenazaControl"
    ''' <summary>
    ''' Elimina un objeto TblAmenazaControl
    ''' </summary>
    Public Sub EliminarAmenazaControl(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) _
        Implements IDaoAmenazaControl.EliminarAmenazaControl

        ' Deletes by the link key, not by the Amenaza and Control pair, and runs on the caller's
        ' IDataBase.
        Dim strComando As String = "DELETE FROM AmenazaControl WHERE idAmenazaControl = @idAmenazaControl"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenazaControl", id)
        db.ExecuteCommand(strComando, CommandType.Text, params)
    End Sub
#End Region

#Region "Contar TblAmenazaControl en TblAmenazaControlEstudio"
    ''' <summary>
    ''' Permite contar el numero de registros de un objeto TblAmenazaControl en TblAmenazaControlEstudio
    ''' </summary>
    Public Function ContarAmenazaControlEnAmenazaControlEstudio(ByVal id As Integer) As Integer Implements IDaoAmenazaControl.ContarAmenazaControlEnAmenazaControlEstudio
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        ' Counts the EstudioAmenazaControl rows that reference the link. COUNT(*) always yields
        ' one row, and 0 means none.
        Dim strComando As String = "SELECT COUNT(*) FROM EstudioAmenazaControl WHERE idAmenazaControl = @idAmenazaControl"
        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenazaControl", id)
        Return CInt(db.ExecuteScalar(strComando, CommandType.Text, params))
    End Function
#End Region

#Region "Consultar TblAmenazaControl por idAmenaza Con ConeccionCompartida"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por idAmenaza
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridAmenazaConDb(ByVal idAmenaza As Integer, _
                                                             ByVal db As AccesoDatos.IDataBase) _
        As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridAmenazaConDb
        ' Same query as ConsultarAmenazaControlPoridAmenaza, run on the caller's IDataBase, so it
        ' can be mixed with writes made through that same instance.
        Dim strComando As String = "SELECT c.idControl, c.descripcionControl, ac.idAmenazaControl FROM Control c,AmenazaControl ac WHERE ac.idAmenaza = @idAmenaza AND ac.idControl = c.idControl"

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl
        Dim ds As New DataSet

        Dim params(0) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

#Region "Consultar TblAmenazaControl por idAmenaza and idControl con conneccion compartida"
    ''' <summary>
    ''' Consulta los datos de un objeto TblAmenazaControl por idAmenaza and idcontrol
    ''' </summary>
    Public Function ConsultarAmenazaControlPoridAmenazaAndidControlConDb(ByVal idAmenaza As Integer, _
                                                                         ByVal idControl As Integer, _
                                                                         ByVal db As AccesoDatos.IDataBase) _
        As LogicaNegocio.DsAmenazaControl Implements IDaoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControlConDb
        ' Same query as ConsultarAmenazaControlPoridAmenazaAndidControl, run on the caller's
        ' IDataBase instead of one from the locator.
        Dim strComando As String = _
            "SELECT * FROM AmenazaControl " & _
            "WHERE idAmenaza = @idAmenaza  AND idControl = @idControl "

        Dim objRetornar As New LogicaNegocio.DsAmenazaControl
        Dim ds As New DataSet

        Dim params(1) As AccesoDatos.CmdParameter
        params(0) = New AccesoDatos.CmdParameter("@idAmenaza", idAmenaza)
        params(1) = New AccesoDatos.CmdParameter("@idControl", idControl)

        db.ExecuteQuery(ds, strComando, CommandType.Text, params)
        objRetornar.TblAmenazaControl.Merge(ds.Tables(0))

        Return objRetornar
    End Function
#End Region

End Class
End Namespace
