' Stores and reads the implementation specifications of a study control in AreaImplantaControl:
' installation point, activation criterion and message, corrective actions, evidence, definition
' date, position and area. Saving works only on the first row of a DsAreaImplantaControl.
' GuardarEspecificacionesDeControl sends that row to the private insert or update according to
' idImplantacionControl, and both use the IDataBase supplied by the caller. The two queries get
' their own database from LocalizadorAccesoDatos. One returns the stored rows for a study control;
' the other adds the control's description and its type, class and effectiveness texts.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' Holds no state; the dispatcher and its two private helpers share data only through the dataset
''' passed in.
''' </summary>
Public Class DaoImplantacionControl
    Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoImplantacionControl

    '----------------------------------------------------------------------------------
    '   Método encargado de almacenar y actualizar las especificaciones de un control
    '   específico.
    '----------------------------------------------------------------------------------
    Public Function GuardarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl, _
                                         ByVal db As IDataBase) As Integer _
                                             Implements AccesoDatos.SistemaGestionRiesgos.IDaoImplantacionControl.GuardarEspecificacionesDeControl
        'Se valida el estado de la fila
        If Not especificacionesControl.TblAreaImplantaControl(0).IsidImplantacionControlNull Then

            'Es una fila existente
            If especificacionesControl.TblAreaImplantaControl(0).idImplantacionControl > 0 Then
                ' IsidImplantacionControlNull must be tested first, because reading the typed
                ' property of a DBNull column throws. Only row 0 is examined, so the table must
                ' contain at least one row. For example, id 15 updates row 15, while NULL, 0 or a
                ' negative id inserts a new row.
                Return ActualizarEspecificacionesDeControl(especificacionesControl, db)
            Else
                Return InsertarEspecificacionesDeControl(especificacionesControl, db)
            End If
        Else
            Return InsertarEspecificacionesDeControl(especificacionesControl, db)
        End If
    End Function

    '-------------------------------------------------------------------------
    '   Almacena las especificaciones de un control específico.
    '-------------------------------------------------------------------------
    Private Function InsertarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl, _
                                    ByVal db As IDataBase) As Integer
        'Se crea la consulta de tipo insert
        Dim sql As String = "INSERT INTO AreaImplantaControl (" & vbTab & _
                                "idEstudioArea, " & _
                                "idEstudioControl," & vbTab & _
                                "idCargo, " & _
                                "puntoInstalacion, " & _
                                "criterioActivacion, " & _
                                "mensajeActivacion, " & _
                                "accionesCorrectivas, " & _
                                "evidenciaActivacion, " & _
                                "fechaDefinicion) " & _
                                "VALUES(" & vbTab & _
                                        "@idEstudioArea, " & _
                                        "@idEstudioControl, " & _
                                        "@idCargo, " & _
                                        "@puntoInstalacion, " & _
                                        "@criterioActivacion, " & _
                                        "@mensajeActivacion, " & _
                                        "@accionesCorrectivas, " & _
                                        "@evidenciaActivacion, " & _
                                        "@fechaDefinicion); " & _
                                        "SELECT SCOPE_IDENTITY(); "

        ' Nine entries, and their order is not the column order. idEstudioArea and idCargo equal
        ' to 0 are sent as NULL. The vbTab characters inside the SQL are only whitespace.
        Dim parameters(8) As CmdParameter
        'Se establece el parámetro del identificador de Estudio Área
        If especificacionesControl.TblAreaImplantaControl(0).idEstudioArea = 0 Then
            parameters(0) = New CmdParameter("@idEstudioArea", System.DBNull.Value)
        Else
            parameters(0) = New CmdParameter("@idEstudioArea", especificacionesControl.TblAreaImplantaControl(0).idEstudioArea)
        End If

        'Se establece el parámetro del identificador del cargo
        If especificacionesControl.TblAreaImplantaControl(0).idCargo = 0 Then
            parameters(1) = New CmdParameter("@idCargo", System.DBNull.Value)
        Else
            parameters(1) = New CmdParameter("@idCargo", especificacionesControl.TblAreaImplantaControl(0).idCargo)
        End If
        ' idEstudioControl, the text fields and fechaDefinicion are passed as the row holds them,
        ' with no 0 or empty check.
        parameters(2) = New CmdParameter("@idEstudioControl", especificacionesControl.TblAreaImplantaControl(0).idEstudioControl)
        parameters(3) = New CmdParameter("@puntoInstalacion", especificacionesControl.TblAreaImplantaControl(0).puntoInstalacion)
        parameters(4) = New CmdParameter("@criterioActivacion", especificacionesControl.TblAreaImplantaControl(0).criterioActivacion)
        parameters(5) = New CmdParameter("@mensajeActivacion", especificacionesControl.TblAreaImplantaControl(0).mensajeActivacion)
        parameters(6) = New CmdParameter("@accionesCorrectivas", especificacionesControl.TblAreaImplantaControl(0).accionesCorrectivas)
        parameters(7) = New CmdParameter("@evidenciaActivacion", especificacionesControl.TblAreaImplantaControl(0).evidenciaActivacion)
        parameters(8) = New CmdParameter("@fechaDefinicion", especificacionesControl.TblAreaImplantaControl(0).fechaDefinicion)

        Dim idImplantacionControl As Integer
        ' The batch ends with SELECT SCOPE_IDENTITY(), so the scalar is the identity created by
        ' this insert, converted from decimal by CInt.
        idImplantacionControl = CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

        ' Writing the new id into row 0 means a later GuardarEspecificacionesDeControl call with
        ' the same dataset takes the update path instead of inserting another row.
        especificacionesControl.TblAreaImplantaControl(0).idImplantacionControl = idImplantacionControl

        Return idImplantacionControl
    End Function

    '-------------------------------------------------------------------------
    '   Actualiza las especificaciones de un control específico.
    '-------------------------------------------------------------------------
    Private Function ActualizarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl, _
                                    ByVal db As IDataBase) As Integer

        ' Overwrites every column, including idEstudioArea and idEstudioControl, of the row whose
        ' identity equals the row's idImplantacionControl. Every field is replaced by the
        ' dataset's value, so the row should hold the full current data before saving.
        Dim sql As String = "UPDATE AreaImplantaControl SET " & _
                            "idEstudioArea = @idEstudioArea, " & _
                            "idCargo = @idCargo, " & _
                            "idEstudioControl = @idEstudioControl, " & _
                            "puntoInstalacion = @puntoInstalacion, " & _
                            "criterioActivacion = @criterioActivacion, " & _
                            "mensajeActivacion = @mensajeActivacion, " & _
                            "accionesCorrectivas = @accionesCorrectivas, " & _
                            "evidenciaActivacion = @evidenciaActivacion, " & _
                            "fechaDefinicion = @fechaDefinicion " & _
                            "WHERE idImplantacionControl = @idImplantacionControl"

        ' Ten entries: the key plus the nine SET columns, with the same 0-to-NULL rule for
        ' idEstudioArea and idCargo as the insert.
        Dim parameter(9) As CmdParameter

        parameter(0) = New CmdParameter("@idImplantacionControl", especificacionesControl.TblAreaImplantaControl(0).idImplantacionControl)
        'Se establece el parámetro del identificador de Estudio Área
        If especificacionesControl.TblAreaImplantaControl(0).idEstudioArea = 0 Then
            parameter(1) = New CmdParameter("@idEstudioArea", System.DBNull.Value)
        Else
            parameter(1) = New CmdParameter("@idEstudioArea", especificacionesControl.TblAreaImplantaControl(0).idEstudioArea)
        End If
        'Se establece el parámetro del identificador del cargo
        If especificacionesControl.TblAreaImplantaControl(0).idCargo = 0 Then
            parameter(2) = New CmdParameter("@idCargo", System.DBNull.Value)
        Else
            parameter(2) = New CmdParameter("@idCargo", especificacionesControl.TblAreaImplantaControl(0).idCargo)
        End If
        parameter(3) = New CmdParameter("@idEstudioControl", especificacionesControl.TblAreaImplantaControl(0).idEstudioControl)
        parameter(4) = New CmdParameter("@puntoInstalacion", especificacionesControl.TblAreaImplantaControl(0).puntoInstalacion)
        parameter(5) = New CmdParameter("@criterioActivacion", especificacionesControl.TblAreaImplantaControl(0).criterioActivacion)
        parameter(6) = New CmdParameter("@mensajeActivacion", especificacionesControl.TblAreaImplantaControl(0).mensajeActivacion)
        parameter(7) = New CmdParameter("@accionesCorrectivas", especificacionesControl.TblAreaImplantaControl(0).accionesCorrectivas)
        parameter(8) = New CmdParameter("@evidenciaActivacion", especificacionesControl.TblAreaImplantaControl(0).evidenciaActivacion)
        parameter(9) = New CmdParameter("@fechaDefinicion", especificacionesControl.TblAreaImplantaControl(0).fechaDefinicion)

        ' The result of ExecuteCommand is not used. The returned value is the key that selected
        ' the row.
        db.ExecuteCommand(sql, CommandType.Text, parameter)

        Return especificacionesControl.TblAreaImplantaControl(0).idImplantacionControl

    End Function

    '-------------------------------------------------------------------------------------
    '   Método encargado de consultar las especificaciones de un control
    '   de acuerdo a su identificador
    '-------------------------------------------------------------------------------------
    Public Function ConsultarEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl _
                                         Implements AccesoDatos.SistemaGestionRiesgos.IDaoImplantacionControl.ConsultarEspecificacionesDelControl
        'Obtiene la base de datos
        Dim db As IDataBase
        ' Unlike the save path, the query uses the locator's database rather than one passed in by
        ' the caller.
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Filters on idEstudioControl, not on the identity, so every specification row of that
        ' study control is returned. If this dataset is handed to
        ' GuardarEspecificacionesDeControl, only its first row is saved.
        sql = "SELECT * FROM AreaImplantaControl WHERE idEstudioControl = @idEstudioControl "

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsAreaImplantaControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioControl", idEstudioControl)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblAreaImplantaControl.Merge(ds.Tables(0))

        ' When nothing matches, the returned typed table is empty.
        Return respuesta

    End Function

    '-------------------------------------------------------------------------------------
    '   Método encargado de consultar las especificaciones de un control
    '   de acuerdo a su identificador
    '-------------------------------------------------------------------------------------
    Public Function ConsultarDatosParaReporteDeEspecificacionesDeControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl _
                                         Implements AccesoDatos.SistemaGestionRiesgos.IDaoImplantacionControl.ConsultarDatosParaReporteDeEspecificacionesDeControl
        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Extends aic.* with the control's description and detail plus three texts. Each text is
        ' resolved through its own alias of DescripcionModificada (dtc, dcc, dec) from the type,
        ' class and effectiveness tables. All joins are inner, so a specification is not returned
        ' if its control lacks a type, class or effectiveness entry, or if that entry has no
        ' description.
        sql = "SELECT aic.*, c.idControl, c.descripcionControl, " & _
            "c.detalleControl, dtc.texto as tipoControl, " & _
            "dcc.texto as claseControl, dec.texto as efectividadControl " & _
            "FROM AreaImplantaControl aic, EstudioControl ec, Control c, TipoControl tc, " & _
            "ClaseControl cc, EfectividadControl efc, DescripcionModificada dtc, " & _
            "DescripcionModificada dcc, DescripcionModificada dec " & _
            "WHERE aic.idEstudioControl = @idEstudioControl " & _
            "AND aic.idEstudioControl = ec.idEstudioControl " & _
            "AND ec.idControl = c.idControl " & _
            "AND c.idTipo = tc.idTipo " & _
            "AND tc.idDescripcion = dtc.idDescripcion " & _
            "AND c.idClase = cc.idClase " & _
            "AND cc.idDescripcion = dcc.idDescripcion " & _
            "AND c.idEfectividadControl = efc.idEfectividadControl " & _
            "AND efc.idDescripcion = dec.idDescripcion"

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsAreaImplantaControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioControl", idEstudioControl)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblAreaImplantaControl.Merge(ds.Tables(0))

        ' Returns at most the rows of one study control's specifications; the result is empty when
        ' any join fails.
        Return respuesta

    End Function
End Class
End Namespace
