' Reads and writes rows of the EstudioAmenaza table, which ties a threat (Amenaza) to a study and
' carries its evaluation values: frequency and loss range before and after controls, inherent
' risk, existing protection, monitoring and audit percentages, and cost-benefit figures.
' DaoEstudioAmenaza implements IDaoEstudioAmenaza with parameterized SQL text, plus one stored
' procedure, run through IDataBase and CmdParameter. Methods that take a db argument run on the
' caller's connection; the others each fetch their own from LocalizadorAccesoDatos. Most query
' results are filled into a plain DataSet and merged into a typed table. Lookup ids use 0 as "not
' set": writes turn 0 into NULL, and many reads turn NULL back into 0 with ISNULL.
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' The class has no fields, so each call builds its own SQL, parameter array and result set,
    ''' and one instance can serve any number of calls. Most write methods update a single row by
    ''' idEstudioAmenaza, so that row must already exist. Within this class only InsertarAmenaza
    ''' creates rows and only EliminarAmenaza removes them. Many reads filter on seleccion = 1 and
    ''' tieneControl = 1, which are set by ActualizarEstudioAmenazaConAmenazasSeleccionadas and
    ''' ActualizarHayControl. Those two flags therefore decide which threats the later stages see.
    ''' </summary>
    Public Class DaoEstudioAmenaza
        Implements IDaoEstudioAmenaza

#Region "Metodos Publicos"

        ''' <summary>
        ''' Only delegates to the private update and never inserts. If no row has the given
        ''' idEstudioAmenaza, the UPDATE changes nothing and the id is still returned, so the result
        ''' doesn't tell the caller whether a row was hit. Create the row first with
        ''' InsertarAmenaza, which also writes the new key back into the passed row.
        ''' </summary>
        Public Function GuardarEstudioAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal db As AccesoDatos.IDataBase) As Integer Implements IDaoEstudioAmenaza.GuardarEstudioAmenaza
            Return ActualizarEstudioAmenaza(estudioAmenaza, db)
        End Function

        ''' <summary>
        ''' Writes every evaluation column from the first row of TblEstudioAmenaza and ignores any
        ''' other rows. An empty table fails at the first row index before any SQL runs. Four lookup
        ''' columns follow the zero-means-unset rule: a row saved with idFrecuencia = 0 stores NULL,
        ''' and ConsultarEstudioAmenazaPoridEstudioAmenaza reads it back as 0 through ISNULL. The
        ''' other fields, including valorTotalActivo and consecuenciaOrganizacion, are written
        ''' exactly as they are in the row.
        ''' </summary>
        Private Function ActualizarEstudioAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal db As AccesoDatos.IDataBase) As Integer
            ' idEmpresa, idEstudio and idAmenaza are also in the SET list, so this update can move
            ' the row to another company, study or threat. The WHERE clause uses only
            ' idEstudioAmenaza.
            Dim sql As String = "UPDATE EstudioAmenaza SET idEmpresa = @idEmpresa, idEstudio = @idEstudio, idAmenaza = @idAmenaza, valorTotalActivo = @valorTotalActivo, consecuenciaOrganizacion = @consecuenciaOrganizacion, idFrecuencia = @idFrecuencia, idRango = @idRango, idTipoRiesgo = @idTipoRiesgo, idRiesgoInherente = @idRiesgoInherente WHERE idEstudioAmenaza = @idEstudioAmenaza"

            ' The array has ten slots, 0 to 9, because in VB the array bound is the last index,
            ' not the length. The slot order does not follow the column order in the SQL text.
            Dim params(9) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)
            params(1) = New CmdParameter("@idEmpresa", estudioAmenaza.TblEstudioAmenaza(0).idEmpresa)
            params(2) = New CmdParameter("@idEstudio", estudioAmenaza.TblEstudioAmenaza(0).idEstudio)
            params(3) = New CmdParameter("@idAmenaza", estudioAmenaza.TblEstudioAmenaza(0).idAmenaza)
            params(4) = New CmdParameter("@consecuenciaOrganizacion", estudioAmenaza.TblEstudioAmenaza(0).consecuenciaOrganizacion)

            ' A zero frequency id is sent as DBNull.Value, so SQL stores NULL rather than 0.
            ' ConsultarAmenazasPorEstudio and
            ' CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza inner-join on
            ' idFrecuencia, so a NULL here keeps the threat out of those results until a real
            ' frequency is saved.
            If estudioAmenaza.TblEstudioAmenaza(0).idFrecuencia = 0 Then
                params(5) = New CmdParameter("@idFrecuencia", DBNull.Value)
            Else
                params(5) = New CmdParameter("@idFrecuencia", estudioAmenaza.TblEstudioAmenaza(0).idFrecuencia)
            End If

            ' Same rule for the loss range. The probability and impact grid reaches
            ' RangoPerdidaEmpresa through idRango, so a NULL range also keeps the threat out of
            ' ConsultarAmenazasPorEstudio and out of both before/after comparison reports.
            If estudioAmenaza.TblEstudioAmenaza(0).idRango = 0 Then
                params(6) = New CmdParameter("@idRango", DBNull.Value)
            Else
                params(6) = New CmdParameter("@idRango", estudioAmenaza.TblEstudioAmenaza(0).idRango)
            End If

            ' idTipoRiesgo is returned by ConsultarEstudioAmenazaPoridEstudioAmenaza through
            ' ISNULL(…, 0). A NULL stored here therefore comes back to the editing code as 0
            ' again.
            If estudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo = 0 Then
                params(7) = New CmdParameter("@idTipoRiesgo", DBNull.Value)
            Else
                params(7) = New CmdParameter("@idTipoRiesgo", estudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo)
            End If

            ' Many reads inner-join EstudioAmenaza.idRiesgoInherente to RiesgoInherente, including
            ' ConsultarAmenazasAndRiesgoInherentePorEstudio, ConsultarAmenazasPEyRRPorEstudio and
            ' the cost-benefit queries. Storing NULL here removes the threat from all of them.
            If estudioAmenaza.TblEstudioAmenaza(0).idRiesgoInherente = 0 Then
                params(8) = New CmdParameter("@idRiesgoInherente", DBNull.Value)
            Else
                params(8) = New CmdParameter("@idRiesgoInherente", estudioAmenaza.TblEstudioAmenaza(0).idRiesgoInherente)
            End If

            ' Unlike the lookups, 0 is a real amount here and is stored as 0.
            ' ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza reads this column through ISNULL(…,
            ' 0), so to that reader NULL and 0 look the same.
            params(9) = New CmdParameter("@valorTotalActivo", estudioAmenaza.TblEstudioAmenaza(0).valorTotalActivo)

            ' The result of ExecuteCommand is not read. An update that matched no row and one that
            ' matched a row end the same way for the caller.
            db.ExecuteCommand(sql, CommandType.Text, params)
            ' Returns the id taken from the input row, not a value from the database, so it always
            ' equals what the caller passed in.
            Return estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza
        End Function

        ''' <summary>
        ''' Lists the threats of one study whose category is selected for that study. The join chain
        ''' is EstudioAmenaza → Amenaza → RiesgoAmenaza (the threat's categories) → EstudioCategoria
        ''' (that category in the same study, with seleccionCategoria = 1) → RiesgoAmenazaEstudio.
        ''' The last join must link that study category to that threat-category pair. A threat
        ''' linked this way to two selected categories can yield two joined rows. DISTINCT folds
        ''' them into one because no category column is selected.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaPoridEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudio
            ' Gets its IDataBase from the locator instead of taking one as an argument, unlike the
            ' write methods that receive the caller's db.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' idFrecuencia and idRango come back as 0 when NULL, mirroring the 0 → NULL mapping in
            ' ActualizarEstudioAmenaza, so callers test for 0 rather than DBNull.
            Dim sql As String = "SELECT DISTINCT EstudioAmenaza.idEstudioAmenaza, EstudioAmenaza.idAmenaza, EstudioAmenaza.idEstudio, Amenaza.descripcionAmenaza, ISNULL(EstudioAmenaza.idFrecuencia,0) AS idFrecuencia, ISNULL(EstudioAmenaza.idRango,0) AS idRango FROM EstudioAmenaza INNER JOIN Amenaza ON EstudioAmenaza.idAmenaza= Amenaza.idAmenaza INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo INNER JOIN EstudioCategoria ON EstudioAmenaza.idEstudio = EstudioCategoria.idEstudio AND CategoriaRiesgo.idCategoriaRiesgo = Estudiocategoria.idCategoriaRiesgo INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idEstudioCategoria = EstudioCategoria.idEstudioCategoria AND RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioCategoria.seleccionCategoria = 1 ORDER BY EstudioAmenaza.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            ' Only the first result table of the filled DataSet is used. DataTable.Merge with no
            ' options adds any result column the typed table lacks, so every column in the SELECT
            ' reaches the caller. When no rows match, an empty typed table is returned and no
            ' error is raised.
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Uses the same threat filter as ConsultarEstudioAmenazaPoridEstudio, but without
        ''' DISTINCT. It adds joins to each treatment alternative chosen for the study-threat and to
        ''' that alternative's text in DescripcionModificada. The result has one row per threat,
        ''' category link and alternative: a threat in one selected category with three alternatives
        ''' gives three rows. Threats with no alternative are left out by the inner join. The typed
        ''' DsEstudioAmenaza is returned through the DataSet return type.
        ''' </summary>
        Public Function ReporteEstudioAmenazaPoridEstudio(ByVal idEstudio As Integer) As DataSet Implements IDaoEstudioAmenaza.ReporteEstudioAmenazaPoridEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT EstudioAmenaza.idEstudioAmenaza, EstudioAmenaza.idAmenaza, EstudioAmenaza.idEstudio, Amenaza.descripcionAmenaza, Amenaza.detalleAmenaza, DescripcionModificada.texto FROM EstudioAmenaza INNER JOIN Amenaza ON EstudioAmenaza.idAmenaza= Amenaza.idAmenaza INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo INNER JOIN EstudioCategoria ON EstudioAmenaza.idEstudio = EstudioCategoria.idEstudio AND CategoriaRiesgo.idCategoriaRiesgo = Estudiocategoria.idCategoriaRiesgo INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idEstudioCategoria = EstudioCategoria.idEstudioCategoria AND RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza INNER JOIN EstudioAmenazaAlternativa ON EstudioAmenazaAlternativa.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza INNER JOIN AlternativaTratamiento ON AlternativaTratamiento.idAlternativa = EstudioAmenazaAlternativa.idAlternativa INNER JOIN DescripcionModificada ON DescripcionModificada.idDescripcion = AlternativaTratamiento.idDescripcion WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioCategoria.seleccionCategoria = 1 ORDER BY Amenaza.idAmenaza"


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Loads one study-threat by its key, with the values ActualizarEstudioAmenaza edits plus
        ''' the threat's description and detail from Amenaza. Frequency, range and risk type use
        ''' ISNULL(…, 0), so a load-edit-save round trip keeps the zero-means-unset rule. A key that
        ''' doesn't exist gives an empty table.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.idEmpresa, ea.idEstudio, ea.idAmenaza, ea.consecuenciaOrganizacion, ISNULL(ea.idFrecuencia,0)as idFrecuencia, ISNULL(ea.idRango,0) as idRango, ISNULL(ea.idTipoRiesgo,0) as idTipoRiesgo, a.descripcionAmenaza,a.detalleAmenaza FROM EstudioAmenaza ea, Amenaza a  WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza "


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Creates the link between a threat and a study for one company and user, setting only
        ''' these four columns. The evaluation columns are filled later by the update methods. The
        ''' INSERT and SELECT SCOPE_IDENTITY() run as one batch, so the scalar is the identity
        ''' produced by this insert in this scope, not one from a trigger or another session.
        ''' </summary>
        Public Function InsertarAmenaza(ByVal fila As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenaza.InsertarAmenaza
            Dim sql As String
            ' The identity query follows the INSERT in the same command text. SQL Server runs both
            ' statements together and returns the SELECT's single value to ExecuteScalar.
            sql = "INSERT INTO EstudioAmenaza (idAmenaza, idEstudio, idEmpresa, idUsuario) " & _
                  " VALUES (@id, @idEstudio, @idEmpresa, @idUsuario) SELECT SCOPE_IDENTITY(); "

            Dim params(3) As CmdParameter
            ' The threat id is bound under the name @id, which is why the VALUES list uses @id
            ' rather than @idAmenaza.
            params(0) = New CmdParameter("@id", fila.idAmenaza)
            params(1) = New CmdParameter("@idEstudio", fila.idEstudio)
            params(2) = New CmdParameter("@idEmpresa", fila.idEmpresa)
            params(3) = New CmdParameter("@idUsuario", fila.idUsuario)

            Dim id As Integer
            ' In SQL Server SCOPE_IDENTITY() returns a numeric(38,0) value, which ExecuteScalar
            ' hands back as an Object. CInt narrows it to Integer.
            id = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
            ' Writing the key back into the caller's row lets that same row be passed straight to
            ' methods that update by idEstudioAmenaza. Examples are GuardarEstudioAmenaza and
            ' ActualizarEstudioAmenazaConAmenazasSeleccionadas.
            fila.idEstudioAmenaza = id
            Return id
        End Function

        ''' <summary>
        ''' Counts study-threat rows for a threat and study pair, using the same two columns
        ''' EliminarAmenaza deletes by. The parameter named id is the threat id. COUNT(*) always
        ''' returns one row, so the result is 0 rather than NULL when nothing matches. The Object
        ''' from ExecuteScalar is converted to Integer implicitly on return.
        ''' </summary>
        Public Function ContarAmenazaEnEstudioAmenazaPorEstudio(ByVal id As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenaza.ContarAmenazaEnEstudioAmenazaPorEstudio
            Dim sql As String
            ' Counts raw rows, so a result above 1 means the table holds several study-threat rows
            ' for the pair.
            sql = "SELECT COUNT(*) FROM EstudioAmenaza WHERE idAmenaza = @idAmenaza AND idEstudio = @idEstudio"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idAmenaza", id)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            Return db.ExecuteScalar(sql, CommandType.Text, params)
        End Function

        ''' <summary>
        ''' Deletes by threat and study, not by idEstudioAmenaza, so every row for that pair is
        ''' removed. Only the idAmenaza and idEstudio fields of the passed row are read. Nothing in
        ''' other tables that refers to the removed idEstudioAmenaza is touched by this method.
        ''' </summary>
        Public Sub EliminarAmenaza(ByVal amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase) Implements IDaoEstudioAmenaza.EliminarAmenaza
            Dim sql As String
            sql = "DELETE FROM EstudioAmenaza WHERE idAmenaza = @idAmenaza AND idEstudio = @idEstudio"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idAmenaza", amenaza.idAmenaza)
            params(1) = New CmdParameter("@idEstudio", amenaza.idEstudio)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Builds the inherent-risk grid for a study. Each selected threat's frequency maps through
        ''' the company's FrecuenciaOcurrenciaEmpresa to a Probabilidad, and its loss range maps
        ''' through RangoPerdidaEmpresa to an Impacto. That pair is then looked up in Criticidad to
        ''' get a RiesgoInherente and its NivelRiesgo color. Each company-specific table is matched
        ''' on EstudioAmenaza.idEmpresa, so the texts follow that company's wording. All joins are
        ''' inner, so a threat with a NULL idFrecuencia or idRango, or a company lacking any
        ''' mapping, is left out.
        ''' </summary>
        Public Function ConsultarAmenazasPorEstudio(ByVal idEstudio As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DataSet Implements IDaoEstudioAmenaza.ConsultarAmenazasPorEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' RiesgoInherente.valorRiesgoInherente is derived from Criticidad for the current
            ' probability and impact. EstudioAmenaza.idRiesgoInherente is the value stored on the
            ' row. Both are returned side by side, so the stored and derived risk can be compared.
            Dim sql As String = "SELECT DISTINCT EstudioAmenaza.idAmenaza, Amenaza.descripcionAmenaza, dmProbabilidad.texto AS descripcionProbabilidad, Probabilidad.valorProbabilidad, dmImpacto.texto AS descripcionImpacto, Impacto.valorImpacto, dmRiesgo.texto AS descripcionRiesgoInherente, RiesgoInherente.valorRiesgoInherente, EstudioAmenaza.idRiesgoInherente, NivelRiesgo.colorNivel, Empresa.nombreEmpresa, MetodoEvaluacion.nombreMetodo FROM EstudioAmenaza INNER JOIN Amenaza ON EstudioAmenaza.idAmenaza= Amenaza.idAmenaza INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo INNER JOIN EstudioCategoria ON EstudioAmenaza.idEstudio = EstudioCategoria.idEstudio AND CategoriaRiesgo.idCategoriaRiesgo = Estudiocategoria.idCategoriaRiesgo INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idEstudioCategoria = EstudioCategoria.idEstudioCategoria AND RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza INNER JOIN FrecuenciaOcurrenciaEmpresa ON FrecuenciaOcurrenciaEmpresa.idFrecuencia = EstudioAmenaza.idFrecuencia AND FrecuenciaOcurrenciaEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN Probabilidad ON Probabilidad.idProbabilidad = FrecuenciaOcurrenciaEmpresa.idProbabilidad INNER JOIN ProbabilidadEmpresa ON ProbabilidadEmpresa.idProbabilidad = Probabilidad.idProbabilidad AND ProbabilidadEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada dmProbabilidad ON dmProbabilidad.idDescripcion = ProbabilidadEmpresa.idDescripcion INNER JOIN RangoPerdidaEmpresa ON RangoPerdidaEmpresa.idRango = EstudioAmenaza.idRango AND RangoPerdidaEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN Impacto ON Impacto.idImpacto = RangoPerdidaEmpresa.idImpacto INNER JOIN ImpactoEmpresa ON ImpactoEmpresa.idImpacto = Impacto.idImpacto AND ImpactoEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada dmImpacto ON dmImpacto.idDescripcion = ImpactoEmpresa.idDescripcion INNER JOIN Criticidad ON Criticidad.idProbabilidad = Probabilidad.idProbabilidad AND Criticidad.idImpacto = Impacto.idImpacto INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = Criticidad.idRiesgo INNER JOIN RiesgoInherenteEmpresa ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo AND RiesgoInherenteEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada dmRiesgo ON dmRiesgo.idDescripcion = RiesgoInherenteEmpresa.idDescripcion INNER JOIN NivelRiesgo ON NivelRiesgo.idNivel = RiesgoInherente.idNivel INNER JOIN DescripcionModificada dmNivel ON dmNivel.idDescripcion = NivelRiesgo.idDescripcion INNER JOIN Empresa On Empresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN MetodoEvaluacion ON MetodoEvaluacion.idMetodo = Empresa.idMetodo WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioCategoria.seleccionCategoria = 1 AND Probabilidad.valorProbabilidad = IsNull(@valorProbabilidad, Probabilidad.valorProbabilidad) AND Impacto.valorImpacto = IsNull(@valorImpacto, Impacto.valorImpacto) ORDER BY EstudioAmenaza.idAmenaza"


            Dim data As New DataSet

            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            ' A value of 0 is turned into DBNull, so IsNull(@valorProbabilidad,
            ' Probabilidad.valorProbabilidad) compares the column with itself and that filter is
            ' lifted. For example, valorProbabilidad = 3 and valorImpacto = 0 return only threats
            ' with probability value 3, at any impact. IIf evaluates both branches and returns
            ' Object, which causes no harm here because both branches are plain values.
            params(1) = New CmdParameter("@valorProbabilidad", IIf(valorProbabilidad = 0, DBNull.Value, valorProbabilidad))
            params(2) = New CmdParameter("@valorImpacto", IIf(valorImpacto = 0, DBNull.Value, valorImpacto))

            ' Returned as a plain DataSet with no typed merge, so the columns keep the aliases
            ' given in the SELECT.
            db.ExecuteQuery(data, sql, CommandType.Text, params)
            Return data
        End Function

        ''' <summary>
        ''' For each selected threat in a selected category, lists every study scenario it was
        ''' evaluated in. Inherent risk, existing protection and residual risk are returned as
        ''' display strings. Rows come from EstudioAmenazaEscenario, one per threat-scenario pair,
        ''' and the protection is that pair's idProteccionEmpresa, not
        ''' EstudioAmenaza.idProteccionEmpresa. The study-threat needs seleccion = 1 and a stored
        ''' idRiesgoInherente. There is no DISTINCT, so a threat in two selected categories appears
        ''' twice for each of its scenarios.
        ''' </summary>
        Public Function ConsultarAmenazasPEyRRPorEstudio(ByVal idEstudio As Integer, ByVal idRiesgoInherente As Integer, ByVal idProteccion As Integer) As DataSet Implements IDaoEstudioAmenaza.ConsultarAmenazasPEyRRPorEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' dbo.fn_RiesgoResidual is called with the same first three arguments and a last
            ' letter of 'C', 'V' or 'D'. The 'C' result is returned alone as colorResidual, and
            ' the 'V' and 'D' results are joined as "V - D". The Inherente and Residual columns
            ' put the color in braces after the text: value 12, text T and color K give "12 -
            ' T{K}".
            Dim sql As String = "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, Escenario.idEscenario, Escenario.descripcionEscenario, (CONVERT(VARCHAR, RiesgoInherente.valorRiesgoInherente) + ' - ' + dmRiesgo.texto) AS RiesgoInherente, (CONVERT(VARCHAR, ProtExistenteRiesgoResidual.valorProteccion) + ' - ' + dmProteccion.texto) AS ProteccionExistente, (CONVERT(VARCHAR, ProtExistenteRiesgoResidual.valorProteccion) + ' - ' + dmResidual.texto) AS RiesgoResidual, dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'C') AS colorResidual, LTrim(dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'V')) + ' - ' + LTrim(dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'D')) AS descripcionRR, Convert(VarChar, RiesgoInherente.valorRiesgoInherente) + ' - ' + dmRiesgo.texto + '{' + NivelRiesgo.colorNivel + '}' AS Inherente, LTrim(dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'V')) + ' - ' +  LTrim(dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'D') + '{' + dbo.fn_RiesgoResidual (ProtExistenteRiesgoResidual.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'C') + '}') AS Residual FROM EstudioAmenaza INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza INNER JOIN EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria AND EstudioCategoria.idEstudio = EstudioAmenaza.idEstudio INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente INNER JOIN RiesgoInherenteEmpresa ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo AND RiesgoInherenteEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada dmRiesgo ON dmRiesgo.idDescripcion = RiesgoInherenteEmpresa.idDescripcion INNER JOIN ProtExistenteRiesgoResidualEmpresa ON ProtExistenteRiesgoResidualEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN ProtExistenteRiesgoResidual ON ProtExistenteRiesgoResidual.idProteccion = ProtExistenteRiesgoResidualEmpresa.idProteccion INNER JOIN DescripcionModificada dmProteccion ON dmProteccion.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionPE INNER JOIN DescripcionModificada dmResidual ON dmResidual.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionRR INNER JOIN NivelRiesgo ON NivelRiesgo.idNivel = RiesgoInherente.idNivel INNER JOIN EstudioAmenazaEscenario ON EstudioAmenazaEscenario.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza AND ProtExistenteRiesgoResidualEmpresa.idProteccionEmpresa = EstudioAmenazaEscenario.idProteccionEmpresa INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario AND EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioCategoria.seleccionCategoria = 1 AND EstudioAmenaza.seleccion = 1 AND RiesgoInherente.valorRiesgoInherente = IsNull(@idRiesgoInherente, RiesgoInherente.valorRiesgoInherente) AND ProtExistenteRiesgoResidual.valorProteccion = IsNull(@idProteccion, ProtExistenteRiesgoResidual.valorProteccion) ORDER BY Amenaza.idAmenaza"


            Dim data As New DataSet

            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            ' The parameter named @idRiesgoInherente is compared with
            ' RiesgoInherente.valorRiesgoInherente, and @idProteccion with
            ' ProtExistenteRiesgoResidual.valorProteccion, so the arguments carry values, not ids.
            ' As in ConsultarAmenazasPorEstudio, 0 becomes NULL and lifts that filter through
            ' IsNull.
            params(1) = New CmdParameter("@idRiesgoInherente", IIf(idRiesgoInherente = 0, DBNull.Value, idRiesgoInherente))
            params(2) = New CmdParameter("@idProteccion", IIf(idProteccion = 0, DBNull.Value, idProteccion))
            db.ExecuteQuery(data, sql, CommandType.Text, params)
            Return data
        End Function


        ''' <summary>
        ''' Returns each selected-category threat of a study with its stored inherent risk value,
        ''' company description and level color. It also returns the seleccion flag and the
        ''' idEstudioAmenaza that ActualizarEstudioAmenazaConAmenazasSeleccionadas needs to save a
        ''' changed flag. Unlike most queries here it does not filter on seleccion, so both chosen
        ''' and unchosen threats come back. It does require idRiesgoInherente to be stored, because
        ''' RiesgoInherente is inner-joined.
        ''' </summary>
        Public Function ConsultarAmenazasAndRiesgoInherentePorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasAndRiesgoInherentePorEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' ISNULL(seleccion, 0) makes a flag that was never saved read as 0, the same as a flag
            ' cleared through ActualizarEstudioAmenazaConAmenazasSeleccionadas.
            Dim sql As String = "SELECT DISTINCT EstudioAmenaza.idAmenaza, Amenaza.descripcionAmenaza, RiesgoInherente.valorRiesgoInherente AS RiesgoInherente, DescripcionModificada.texto AS descripcionRiesgoInherente, NivelRiesgo.colorNivel, ISNULL(EstudioAmenaza.seleccion, 0) AS seleccion, EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza FROM EstudioAmenaza INNER JOIN Amenaza ON EstudioAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN RiesgoAmenaza ON RiesgoAmenaza.idAmenaza = Amenaza.idAmenaza INNER JOIN CategoriaRiesgo ON CategoriaRiesgo.idCategoriaRiesgo = RiesgoAmenaza.idCategoriaRiesgo INNER JOIN EstudioCategoria ON EstudioAmenaza.idEstudio = EstudioCategoria.idEstudio AND CategoriaRiesgo.idCategoriaRiesgo = Estudiocategoria.idCategoriaRiesgo INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idEstudioCategoria = EstudioCategoria.idEstudioCategoria AND RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente INNER JOIN RiesgoInherenteEmpresa ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo AND RiesgoInherenteEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN NivelRiesgo ON NivelRiesgo.idNivel = RiesgoInherente.idNivel INNER JOIN DescripcionModificada ON DescripcionModificada.idDescripcion = RiesgoInherenteEmpresa.idDescripcion WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioCategoria.seleccionCategoria = 1 ORDER BY Amenaza.idAmenaza "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))

            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Saves only the seleccion flag of one study-threat. Many later queries keep only rows
        ''' with seleccion = 1, among them ConsultarAmenazasPEyRRPorEstudio,
        ''' ConsultarAmenazasPorIdEstudioQuePasanACuatro and the cost-benefit and SAPE reads.
        ''' Clearing the flag therefore hides the threat from those stages without deleting
        ''' anything. Returns the key from the passed row.
        ''' </summary>
        Public Function ActualizarEstudioAmenazaConAmenazasSeleccionadas(ByVal amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenaza.ActualizarEstudioAmenazaConAmenazasSeleccionadas
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET seleccion = @seleccion WHERE idEstudioAmenaza = @idEstudioAmenaza"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", amenaza.idEstudioAmenaza)
            ' The flag is sent as it is, with no 0 → NULL mapping. Clearing it stores 0, which
            ' reads the same as NULL through the ISNULL in
            ' ConsultarAmenazasAndRiesgoInherentePorEstudio.
            params(1) = New CmdParameter("@seleccion", amenaza.seleccion)
            db.ExecuteCommand(sql, CommandType.Text, params)
            Return amenaza.idEstudioAmenaza
        End Function

        ''' <summary>
        ''' Same single-row read as ConsultarEstudioAmenazaPoridEstudioAmenaza, minus
        ''' detalleAmenaza. It runs on the caller's db, so it reads through that connection and any
        ''' transaction open on it. That lets it see rows written earlier in the same unit of work.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb

            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.idEmpresa, ea.idEstudio, ea.idAmenaza, ea.consecuenciaOrganizacion, ISNULL(ea.idFrecuencia,0)as idFrecuencia, ISNULL(ea.idRango,0) as idRango, ISNULL(ea.idTipoRiesgo,0) as idTipoRiesgo, a.descripcionAmenaza FROM EstudioAmenaza ea, Amenaza a  WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza "


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Looks up the study-threat rows for one threat in one study: the pair InsertarAmenaza
        ''' writes and EliminarAmenaza deletes by. Unlike the other single-row reads, idFrecuencia
        ''' and idRango are not wrapped in ISNULL, so unset values arrive as DBNull rather than 0.
        ''' The result has one row per stored row for the pair.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaPoridEstudioAndIdAmenaza(ByVal idEstudio As Integer, ByVal idAmenaza As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAndIdAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, ea.idEstudio, a.descripcionAmenaza,ea.idFrecuencia, ea.idRango FROM EstudioAmenaza ea, Amenaza a WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza=@idAmenaza AND ea.idAmenaza=a.idAmenaza ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            params(1) = New CmdParameter("@idAmenaza", idAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Returns the chosen threats (seleccion = 1) of a study that belong to at least one
        ''' category selected for that study. The after-control frequency and range ids are read as
        ''' 0 when NULL. The category test is an IN subquery rather than a join, so a threat in
        ''' several selected categories is not repeated: each study-threat appears once. Rows are
        ''' ordered by threat id.
        ''' </summary>
        Public Function ConsultarAmenazasPorIdEstudioQuePasanACuatro(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasPorIdEstudioQuePasanACuatro

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The subquery's EstudioCategoria.idEstudio = ea.idEstudio ties each candidate
            ' category to the outer row's study. It only requires that some selected category of
            ' that study links to the threat through RiesgoAmenazaEstudio.
            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, ea.idEstudio, a.descripcionAmenaza,a.detalleAmenaza,ea.seleccion, ISNULL(ea.idFrecuenciaDDControles,0)AS  idFrecuenciaDDControles,ISNULL(ea.idRangoDDControles,0) AS idRangoDDControles FROM EstudioAmenaza ea, Amenaza a WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza=a.idAmenaza AND ea.seleccion = 1 AND a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza FROM RiesgoAmenaza INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza INNER JOIN  EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria WHERE EstudioCategoria.idEstudio = ea.idEstudio AND EstudioCategoria.seleccionCategoria = 1) ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza

        End Function

        ''' <summary>
        ''' Sets the tieneControl flag from a Boolean. This flag gates the cost-benefit reads, such
        ''' as ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza and
        ''' ConsultarAmenazasParaAnalisisCostoBeneficio, and several monitoring queries. All of them
        ''' filter on tieneControl = 1.
        ''' </summary>
        Public Sub ActualizarHayControl(ByVal idEstudioAmenaza As Integer, ByVal tieneControl As Boolean, ByVal db As IDataBase) Implements IDaoEstudioAmenaza.ActualizarHayControl
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET tieneControl = @tieneControl WHERE idEstudioAmenaza = @idEstudioAmenaza"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            ' tieneControl is passed as a .NET Boolean. The queries that test tieneControl = 1
            ' match rows saved with True.
            params(1) = New CmdParameter("@tieneControl", tieneControl)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Writes only EstudioAmenaza.idProteccionEmpresa, taken from a
        ''' DsEvaluacionProteccionOfrecida row. Despite the name, no residual-risk column is set
        ''' here. A stored NULL makes ConsultarValorProteccionAmenazaPorIdEstudioAmenaza, and the
        ''' SAPE monitoring views that join on this column, return nothing for the threat. The
        ''' function has no As clause, so it returns Object, here holding the Integer key.
        ''' </summary>
        Public Function ActualizarProteccionExistenteAndRiesgoResidualEstudioAmenaza(ByVal estudioAmenaza As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow, ByVal db As AccesoDatos.IDataBase) Implements IDaoEstudioAmenaza.ActualizarProteccionExistenteAndRiesgoResidualEstudioAmenaza
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET idProteccionEmpresa = @idProteccionEmpresa WHERE idEstudioAmenaza = @idEstudioAmenaza"
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", estudioAmenaza.idEstudioAmenaza)
            ' Zero means no protection was chosen and is stored as NULL, the same rule
            ' ActualizarEstudioAmenaza applies to its lookups.
            If estudioAmenaza.idProteccionEmpresa = 0 Then
                params(1) = New CmdParameter("@idProteccionEmpresa", DBNull.Value)
            Else
                params(1) = New CmdParameter("@idProteccionEmpresa", estudioAmenaza.idProteccionEmpresa)
            End If

            db.ExecuteCommand(sql, CommandType.Text, params)
            Return estudioAmenaza.idEstudioAmenaza
        End Function

        Public Function ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The FROM list is comma-separated with the join conditions in WHERE, so each
            ' condition acts as an inner join. A threat lacking any link, such as a row in
            ' EstudioAmenazaEscenario or a company description, is dropped. Only seleccion = 1
            ' rows are kept.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, e.descripcionEscenario, ri.valorRiesgoInherente, dm1.texto as descripcionRiesgoInherente,nr1.colorNivel as colorNivel, p.valorProteccion, dm2.texto as proteccionExistente,p.valorProteccion, dm3.texto as riesgoResidual, nr2.colorNivel as colorNivelRR,  LTrim(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ec.idEstudio, 'V')) AS valorRR, LTrim(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ec.idEstudio, 'D')) AS descripcionRR, LTrim(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ec.idEstudio, 'C')) AS colorRR FROM Amenaza a, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec, RiesgoInherenteEmpresa rie,RiesgoInherente ri, DescripcionModificada dm1,NivelRiesgo nr1, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dm2,DescripcionModificada dm3, NivelRiesgo nr2, EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e WHERE(rae.idEstudioCategoria = @idEstudioCategoria) AND rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio=ea.idEstudio AND rae.idRiesgoAmenaza=ra.idRiesgoAmenaza AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ea.idAmenaza = ra.idAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.seleccion = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idDescripcion = dm1.idDescripcion AND ri.idNivel = nr1.idNivel AND eae.idProteccionEmpresa = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion AND p.idNivel = nr2.idNivel AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario AND ee.idEscenario = e.idEscenario AND ee.idEstudio = ea.idEstudio"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Lists each study-threat and scenario pair whose
        ''' EstudioAmenazaEscenario.idProteccionEmpresa is not 1. It returns the company's
        ''' existing-protection text, the level color and valorProteccion. The only filter besides
        ''' that id is the study: there is no seleccion or selected-category check. Ordering by
        ''' idEstudioAmenaza keeps all scenarios of a threat together.
        ''' </summary>
        Public Function ConsultarAmenazasConPEMayorDeUnoPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasConPEMayorDeUnoPorIdEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' eae.idProteccionEmpresa <> 1 compares the company protection id stored on the
            ' scenario link, not a protection value.
            Dim sql As String = "SELECT ea.idAmenaza, ea.idEstudioAmenaza, a.descripcionAmenaza, eae.idProteccionEmpresa, dm.texto as proteccionExistente, nr.colorNivel,perr.valorProteccion, eae.idEstudioEscenario FROM EstudioAmenaza ea, ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr, Amenaza a, DescripcionModificada dm, NivelRiesgo nr, EstudioAmenazaEscenario eae WHERE ea.idEstudio = @idEstudio AND perrEmp.idProteccionEmpresa = eae.idProteccionEmpresa AND perrEmp.idProteccion = perr.idProteccion AND perrEmp.idDescripcionPE = dm.idDescripcion AND perr.idNivel = nr.idNivel AND ea.idAmenaza= a.idAmenaza AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND eae.idProteccionEmpresa <> 1 ORDER BY ea.idEstudioAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' p.valorProteccion comes from each scenario link's protection, so a threat with two
            ' scenarios at the same protection value yields two rows.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, p.valorProteccion FROM Amenaza a, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec, RiesgoInherenteEmpresa rie,RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe,ProtExistenteRiesgoResidual p, EstudioAmenazaEscenario eae, EstudioEscenario ee WHERE rae.idEstudioCategoria = @idEstudioCategoria AND rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio = ea.idEstudio AND rae.idRiesgoAmenaza=ra.idRiesgoAmenaza AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ea.idAmenaza = ra.idAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.seleccion = 1 AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente AND eae.idProteccionEmpresa = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND p.valorProteccion = @valorProteccion AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario AND ee.idEstudio = ea.idEstudio"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            params(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)
            params(2) = New CmdParameter("@valorProteccion", valorProteccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Reads the protection value behind EstudioAmenaza.idProteccionEmpresa, the column
        ''' ActualizarProteccionExistenteAndRiesgoResidualEstudioAmenaza writes. If that column is
        ''' NULL the join finds nothing and the returned table is empty, so callers must handle zero
        ''' rows. Only valorProteccion is selected.
        ''' </summary>
        Public Function ConsultarValorProteccionAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarValorProteccionAmenazaPorIdEstudioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT perr.valorProteccion FROM EstudioAmenaza ea, ProtExistenteRiesgoResidualEmpresa perrEmp, ProtExistenteRiesgoResidual perr WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresa AND perrEmp.idProteccion = perr.idProteccion"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Reads the protection stored per scenario in EstudioAmenazaEscenario for one
        ''' threat-scenario pair, returning its value and idProteccionEmpresa. It is the
        ''' per-scenario counterpart of ConsultarValorProteccionAmenazaPorIdEstudioAmenaza, which
        ''' reads the single column on EstudioAmenaza. No row comes back when the pair has no
        ''' protection set.
        ''' </summary>
        Public Function ConsultarValorProteccionEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarValorProteccionEnEstudioAmenazaEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT ProtExistenteRiesgoResidual.valorProteccion, EstudioAmenazaEscenario.idProteccionEmpresa FROM EstudioAmenaza INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza INNER JOIN ProtExistenteRiesgoResidualEmpresa ON ProtExistenteRiesgoResidualEmpresa.idProteccionEmpresa = EstudioAmenazaEscenario.idProteccionEmpresa INNER JOIN ProtExistenteRiesgoResidual ON ProtExistenteRiesgoResidualEmpresa.idProteccion = ProtExistenteRiesgoResidual.idProteccion WHERE EstudioAmenaza.idEstudioAmenaza = @idEstudioAmenaza AND EstudioAmenazaEscenario.idEstudioEscenario = @idEstudioEscenario "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Loads one study-threat for the after-control evaluation. It returns the after-control
        ''' frequency and range (0 when unset) together with the before-control probability, impact
        ''' and inherent risk values. Probability is derived through idFrecuencia →
        ''' FrecuenciaOcurrenciaEmpresa → Probabilidad, and impact through idRango →
        ''' RangoPerdidaEmpresa → Impacto. GuardarEvaluacionAmenazaDDControles is the matching save.
        ''' </summary>
        Public Function CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' ri1 needs idRiesgoInherente, foe needs idFrecuencia and rpe needs idRango, so the
            ' row appears only after ActualizarEstudioAmenaza has stored all three. The
            ' after-control ids may still be NULL, because they are only read through ISNULL.
            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.idEmpresa, ea.idEstudio,a.descripcionAmenaza, a.detalleAmenaza, ea.idAmenaza,  ISNULL(ea.idFrecuenciaDDControles,0)as idFrecuenciaDDControles, ISNULL(ea.idRangoDDControles,0) as idRangoDDControles, i.valorImpacto as valorImpacto, p.valorProbabilidad as valorProbabilidad, ri1.valorRiesgoInherente as riesgoInherente FROM EstudioAmenaza ea, Amenaza a,FrecuenciaOcurrenciaEmpresa foe, Probabilidad p, RangoPerdidaEmpresa rpe,Impacto i,RiesgoInherente ri1  WHERE(ea.idEstudioAmenaza = @idEstudioAmenaza) AND ea.idAmenaza = a.idAmenaza  AND ri1.idRiesgo = ea.idRiesgoInherente AND ea.idFrecuencia = foe.idFrecuencia AND foe.idProbabilidad = p.idProbabilidad AND ea.idRango = rpe.idRango AND rpe.idImpacto = i.idImpacto"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)


            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza

        End Function

        ''' <summary>
        ''' Saves the after-control frequency, range and risk ids from the first row, each under the
        ''' zero-means-unset rule. Values loaded as 0 by
        ''' CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza therefore go back as NULL.
        ''' EliminarValoresDePEyRRAndTieneControlPorAmenaza clears the same three columns. The
        ''' before/after comparison and cost-benefit reads inner-join on these columns, so a threat
        ''' appears there only once the columns they use are non-NULL.
        ''' </summary>
        Public Sub GuardarEvaluacionAmenazaDDControles(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal db As IDataBase) Implements IDaoEstudioAmenaza.GuardarEvaluacionAmenazaDDControles
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET idFrecuenciaDDControles = @idFrecuenciaDDControles, idRangoDDControles = @idRangoDDControles, idRiesgoDDControles = @idRiesgoDDControles WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(3) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)

            If estudioAmenaza.TblEstudioAmenaza(0).idFrecuenciaDDControles = 0 Then
                params(1) = New CmdParameter("@idFrecuenciaDDControles", DBNull.Value)
            Else
                params(1) = New CmdParameter("@idFrecuenciaDDControles", estudioAmenaza.TblEstudioAmenaza(0).idFrecuenciaDDControles)
            End If

            If estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles = 0 Then
                params(2) = New CmdParameter("@idRangoDDControles", DBNull.Value)
            Else
                params(2) = New CmdParameter("@idRangoDDControles", estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles)
            End If

            If estudioAmenaza.TblEstudioAmenaza(0).idRiesgoDDControles = 0 Then
                params(3) = New CmdParameter("@idRiesgoDDControles", DBNull.Value)
            Else
                params(3) = New CmdParameter("@idRiesgoDDControles", estudioAmenaza.TblEstudioAmenaza(0).idRiesgoDDControles)
            End If
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Puts the before and after-control frequency text and loss range side by side for each
        ''' chosen threat of a study. Each range is shown as "valorInicial - valorFinal": 1000 and
        ''' 5000 give "1000 - 5000". FrecuenciaOcurrenciaEmpresa and RangoPerdidaEmpresa are each
        ''' joined twice under different aliases, one per side. Because all joins are inner, a
        ''' threat without an after-control frequency or range yet is left out rather than shown
        ''' with blanks.
        ''' </summary>
        Public Function ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' dm1 and dm2 give each side's frequency text through
            ' FrecuenciaOcurrenciaEmpresa.idDescripcion. The loss ranges carry no text here, only
            ' their numeric bounds.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ea.idFrecuencia, dm1.texto as frecuenciaAC, ea.idFrecuenciaDDControles, dm2.texto as frecuenciaDC, ea.idRango, (CONVERT (VARCHAR,rpe.valorInicial) + ' - '+ CONVERT(VARCHAR,rpe.valorFinal))as rangoPerdidaAC , ea.idRangoDDControles,(CONVERT (VARCHAR,rpe2.valorInicial) + ' - '+ CONVERT(VARCHAR,rpe2.valorFinal)) as rangoPerdidaDC FROM  EstudioAmenaza ea, Amenaza a, FrecuenciaOcurrenciaEmpresa foe, DescripcionModificada dm1,FrecuenciaOcurrenciaEmpresa foe2, DescripcionModificada dm2, RangoPerdidaEmpresa rpe,RangoPerdidaEmpresa rpe2 WHERE(ea.idEstudio = @idEstudio) AND ea.idAmenaza  = a.idAmenaza AND  ea.seleccion = 1 AND ea.idFrecuencia  =foe.idFrecuencia AND foe.idDescripcion  = dm1.idDescripcion AND ea.idFrecuenciaDDControles  =foe2.idFrecuencia AND foe2.idDescripcion  = dm2.idDescripcion AND  ea.idRango  =rpe.idRango AND ea.idRangoDDControles  =rpe2.idRango ORDER BY a.idAmenaza "


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)


            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same before/after layout for probability, impact and risk. Each side maps its frequency
        ''' to probability and its range to impact through the company tables. The before risk comes
        ''' from idRiesgoInherente and the after risk from idRiesgoDDControles, each with company
        ''' text and level color. Every company-specific table is matched on ea.idEmpresa. The 26
        ''' table references are joined inner, so a missing link on either side drops the threat.
        ''' </summary>
        Public Function ConsultarComparacionRiesgoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarComparacionRiesgoAntesYDespuesControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, p1.valorProbabilidad ,dm1.texto as descripcionProbabilidad, p2.valorProbabilidad as valorProbabilidadDC, dm2.texto as probabilidadDC, i1.valorImpacto, dm3.texto as descripcionImpacto, i2.valorImpacto as valorImpactoDC, dm4.texto as impactoDC, ri1.valorRiesgoInherente as riesgoInherente, dm5.texto as descripcionRiesgoInherente, nr1.colorNivel, ri2.valorRiesgoInherente as riesgoDespuesControles, dm6.texto as descripcionRiesgoDespuesControles, nr2.colorNivel as colorNivelRR FROM  EstudioAmenaza ea, Amenaza a, FrecuenciaOcurrenciaEmpresa foe1, Probabilidad p1, ProbabilidadEmpresa pe1, DescripcionModificada dm1,FrecuenciaOcurrenciaEmpresa foe2,Probabilidad p2, ProbabilidadEmpresa pe2, DescripcionModificada dm2, RangoPerdidaEmpresa rpe1, Impacto i1, ImpactoEmpresa ie1, DescripcionModificada dm3,RangoPerdidaEmpresa rpe2, Impacto i2, ImpactoEmpresa ie2, DescripcionModificada dm4, RiesgoInherente ri1, RiesgoInherenteEmpresa rie1, DescripcionModificada dm5, RiesgoInherente ri2, RiesgoInherenteEmpresa rie2, DescripcionModificada dm6, NivelRiesgo nr1, NivelRiesgo nr2 WHERE(ea.idEstudio = @idEstudio) AND ea.idAmenaza  = a.idAmenaza AND  ea.seleccion = 1 AND ea.idFrecuencia  =foe1.idFrecuencia AND foe1.idProbabilidad  = p1.idProbabilidad AND p1.idProbabilidad  = pe1.idProbabilidadEmpresa AND  foe1.idEmpresa  =pe1.idEmpresa AND  pe1.idDescripcion  =dm1.idDescripcion AND ea.idEmpresa  = foe1.idEmpresa AND ea.idFrecuenciaDDControles  =foe2.idFrecuencia AND foe2.idProbabilidad  = p2.idProbabilidad AND p2.idProbabilidad  = pe2.idProbabilidadEmpresa AND  foe2.idEmpresa =pe2.idEmpresa AND  pe2.idDescripcion =dm2.idDescripcion AND ea.idEmpresa  = foe2.idEmpresa AND ea.idRango =rpe1.idRango AND rpe1.idImpacto = i1.idImpacto AND  i1.idImpacto  = ie1.idImpacto AND rpe1.idEmpresa = ie1.idEmpresa AND ie1.idDescripcion  = dm3.idDescripcion AND ea.idEmpresa  = rpe1.idEmpresa AND ea.idRangoDDControles =rpe2.idRango AND rpe2.idImpacto = i2.idImpacto AND i2.idImpacto = ie2.idImpacto AND  rpe2.idEmpresa  = ie2.idEmpresa AND ie2.idDescripcion = dm4.idDescripcion AND ea.idEmpresa  = rpe2.idEmpresa AND  ea.idRiesgoInherente = ri1.idRiesgo AND  ri1.idRiesgo  = rie1.idRiesgo AND ea.idEmpresa  = rie1.idEmpresa AND rie1.idDescripcion = dm5.idDescripcion AND  ri1.idNivel  = nr1.idNivel AND  ea.idRiesgoDDControles = ri2.idRiesgo AND  ri2.idRiesgo  = rie2.idRiesgo AND ea.idEmpresa  = rie2.idEmpresa AND rie2.idDescripcion = dm6.idDescripcion AND  ri2.idNivel  = nr2.idNivel ORDER BY a.idAmenaza "


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)


            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Loads the inputs and stored results of the cost-benefit analysis for one study-threat
        ''' with tieneControl = 1. That covers the risk texts before and after controls, both
        ''' frequency texts and both loss ranges, and the money fields. Money fields use ISNULL(…,
        ''' 0), so a first analysis starts from zeros. factorExposicionAntesControl and
        ''' factorExposicionDespuesControl are not wrapped and can arrive as DBNull. No row comes
        ''' back unless both risk ids, both frequency ids and both range ids are set. Runs on the
        ''' caller's db.
        ''' </summary>
        Public Function ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza

            ' Both frequencies bring their numeroVecesAno, and both ranges their valorInicial and
            ' valorFinal. They are renamed with AC and DC suffixes to keep the two sides apart.
            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.idRiesgoInherente, dm1.texto as descripcionRiesgoInherente, dm2.texto as descripcionRiesgoDespuesControles, dm3.texto as frecuenciaAC, foe1.numeroVecesAno as numeroVecesAC, dm4.texto as frecuenciaDC, foe2.numeroVecesAno as numeroVecesDC, ISNULL(ea.valorTotalActivo, 0) as valorTotalActivo, ea.factorExposicionAntesControl, ea.factorExposicionDespuesControl, ISNULL(ea.perdidaSimpleAdCtrl, 0) as perdidaSimpleAdCtrl, ISNULL(ea.perdidaSimpleDdCtrl, 0) as perdidaSimpleDdCtrl, ISNULL(ea.perdidaAnualAdCtrl, 0) as perdidaAnualAdCtrl, ISNULL(ea.perdidaAnualDdCtrl, 0) as perdidaAnualDdCtrl, ISNULL(ea.costoTotalControl, 0) as costoTotalControl, ISNULL(ea.beneficioSeguridad, 0) as beneficioSeguridad, ISNULL(ea.reduccionAmenaza, 0) as reduccionAmenaza, rp.valorInicial as valorInicialAC, rp.valorFinal as valorFinalAC, rpd.valorInicial as valorInicialDC, rpd.valorFinal as valorFinalDC FROM EstudioAmenaza ea, RiesgoInherente ri1, RiesgoInherente ri2, DescripcionModificada dm1, RiesgoInherenteEmpresa rie1, RiesgoInherenteEmpresa rie2, DescripcionModificada dm2, DescripcionModificada dm3, FrecuenciaOcurrenciaEmpresa foe1, DescripcionModificada dm4, FrecuenciaOcurrenciaEmpresa foe2, RangoPerdidaEmpresa rp, RangoPerdidaEmpresa rpd WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = dm1.idDescripcion AND ea.idEmpresa = rie1.idEmpresa AND ea.idRiesgoDDControles = ri2.idRiesgo AND ri2.idRiesgo = rie2.idRiesgo AND rie2.idDescripcion = dm2.idDescripcion AND ea.idEmpresa = rie2.idEmpresa AND ea.idFrecuencia = foe1.idFrecuencia AND foe1.idDescripcion = dm3.idDescripcion AND ea.idFrecuenciaDDControles = foe2.idFrecuencia AND foe2.idDescripcion = dm4.idDescripcion AND ea.idRango = rp.idRango AND ea.idRangoDDControles = rpd.idRango "


            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Runs the stored procedure SP_ReporteDocumentacionAmenazas. CommandType.StoredProcedure
        ''' makes the name run as a procedure rather than as SQL text. The returned DataSet holds
        ''' whatever result sets the procedure produces and is not merged into any typed table.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaPoridEstudioReporte(ByVal idEstudio As Integer) As DataSet Implements IDaoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioReporte
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SP_ReporteDocumentacionAmenazas"

            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.StoredProcedure, params)
            Return ds
        End Function

        ''' <summary>
        ''' Stores the total control cost. It is the only method here that writes costoTotalControl:
        ''' GuardarDatosAnalisisCostoBeneficioDeAmenaza leaves it out, and
        ''' ConsultarCostoControlesAndValorActivosPorAmenaza reads it back with NULL as 0. Runs on
        ''' the caller's db.
        ''' </summary>
        Public Sub ActualizarCostoTotalControlesEnEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal costoTotalControles As Decimal, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ActualizarCostoTotalControlesEnEstudioAmenaza
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET costoTotalControl = @costoTotalControles WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@costoTotalControles", costoTotalControles)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Writes seven cost-benefit values from the first row of datosAnalisis: both exposure
        ''' factors, perdidaSimple and perdidaAnual in their AdCtrl and DdCtrl forms, and
        ''' beneficioSeguridad. costoTotalControl and reduccionAmenaza are not part of this update.
        ''' They are saved by ActualizarCostoTotalControlesEnEstudioAmenaza and
        ''' ActualizarReduccionAmenaza. Gets its connection from the locator rather than taking the
        ''' caller's db.
        ''' </summary>
        Public Sub GuardarDatosAnalisisCostoBeneficioDeAmenaza(ByVal datosAnalisis As DsEstudioAmenaza) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.GuardarDatosAnalisisCostoBeneficioDeAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE EstudioAmenaza SET factorExposicionAntesControl = @factorExposicionAntesControl, factorExposicionDespuesControl = @factorExposicionDespuesControl, perdidaSimpleAdCtrl = @perdidaSimpleAdCtrl, perdidaSimpleDdCtrl = @perdidaSimpleDdCtrl, perdidaAnualAdCtrl = @perdidaAnualAdCtrl, perdidaAnualDdCtrl = @perdidaAnualDdCtrl, beneficioSeguridad = @beneficioSeguridad WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(7) As CmdParameter
            ' Every value, including the key in the WHERE clause, comes from row 0 of
            ' datosAnalisis. An empty table fails at this index before the update runs.
            params(0) = New CmdParameter("@idEstudioAmenaza", datosAnalisis.TblEstudioAmenaza(0).idEstudioAmenaza)
            params(1) = New CmdParameter("@factorExposicionAntesControl", datosAnalisis.TblEstudioAmenaza(0).factorExposicionAntesControl)
            params(2) = New CmdParameter("@factorExposicionDespuesControl", datosAnalisis.TblEstudioAmenaza(0).factorExposicionDespuesControl)
            params(3) = New CmdParameter("@perdidaSimpleAdCtrl", datosAnalisis.TblEstudioAmenaza(0).perdidaSimpleAdCtrl)
            params(4) = New CmdParameter("@perdidaSimpleDdCtrl", datosAnalisis.TblEstudioAmenaza(0).perdidaSimpleDdCtrl)
            params(5) = New CmdParameter("@perdidaAnualAdCtrl", datosAnalisis.TblEstudioAmenaza(0).perdidaAnualAdCtrl)
            params(6) = New CmdParameter("@perdidaAnualDdCtrl", datosAnalisis.TblEstudioAmenaza(0).perdidaAnualDdCtrl)
            params(7) = New CmdParameter("@beneficioSeguridad", datosAnalisis.TblEstudioAmenaza(0).beneficioSeguridad)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Lists the chosen threats of a study that have controls (seleccion = 1 and tieneControl =
        ''' 1). Each row has its risk before and after controls, company texts, reduccionAmenaza
        ''' (read as 0 when NULL) and the after-control level color from NivelRiesgo. A threat needs
        ''' both idRiesgoInherente and idRiesgoDDControles set to appear. Runs on the caller's db.
        ''' </summary>
        Public Function ConsultarAmenazasParaRealizarAnalisisCostoEfectividad(ByVal idEstudio As Integer, ByVal db As AccesoDatos.IDataBase) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasParaRealizarAnalisisCostoEfectividad
            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idEstudio, ea.idAmenaza,  a.descripcionAmenaza,ri1.valorRiesgoInherente as riesgoInherente,  dm1.texto as descripcionRiesgoInherente, ri2.valorRiesgoInherente as riesgoDespuesControles, dm2.texto as descripcionRiesgoDespuesControles, ISNULL(ea.reduccionAmenaza,0)AS  reduccionAmenaza, n.colorNivel FROM EstudioAmenaza ea, Amenaza a, DescripcionModificada dm1, DescripcionModificada dm2, RiesgoInherenteEmpresa rie1, RiesgoInherenteEmpresa rie2, RiesgoInherente ri1, RiesgoInherente ri2, NivelRiesgo n WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza=a.idAmenaza AND ea.seleccion = 1 AND ea.tieneControl= 1 AND ea.idRiesgoInherente = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = dm1.idDescripcion AND ea.idRiesgoDDControles = ri2.idRiesgo AND ri2.idRiesgo = rie2.idRiesgo AND rie2.idDescripcion = dm2.idDescripcion AND ea.idEmpresa = rie1.idEmpresa AND ea.idEmpresa = rie2.idEmpresa AND ri2.idNivel = n.idNivel ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same rows as ConsultarAmenazasParaRealizarAnalisisCostoEfectividad, without the level
        ''' color and its NivelRiesgo join. The result is merged into
        ''' DsEstudioAmenazaControl.TblEstudioAmenazaControl rather than into DsEstudioAmenaza.
        ''' </summary>
        Public Function ConsultarAmenazasParaReporteAnalisisCostoEfectividad(ByVal idEstudio As Integer, ByVal db As AccesoDatos.IDataBase) As DsEstudioAmenazaControl Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasParaReporteAnalisisCostoEfectividad
            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idEstudio, ea.idAmenaza,  a.descripcionAmenaza,ri1.valorRiesgoInherente as riesgoInherente,  dm1.texto as descripcionRiesgoInherente, ri2.valorRiesgoInherente as riesgoDespuesControles, dm2.texto as descripcionRiesgoDespuesControles, ISNULL(ea.reduccionAmenaza,0)AS  reduccionAmenaza FROM EstudioAmenaza ea, Amenaza a, DescripcionModificada dm1, DescripcionModificada dm2, RiesgoInherenteEmpresa rie1, RiesgoInherenteEmpresa rie2, RiesgoInherente ri1, RiesgoInherente ri2 WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza=a.idAmenaza AND ea.seleccion = 1 AND ea.tieneControl= 1 AND ea.idRiesgoInherente = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = dm1.idDescripcion AND ea.idRiesgoDDControles = ri2.idRiesgo AND ri2.idRiesgo = rie2.idRiesgo AND rie2.idDescripcion = dm2.idDescripcion AND ea.idEmpresa = rie1.idEmpresa AND ea.idEmpresa = rie2.idEmpresa ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenazaControl
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Saves reduccionAmenaza as an Integer. The cost-effectiveness and analysis reads return
        ''' it through ISNULL(…, 0), so to them an unsaved value and 0 look the same.
        ''' </summary>
        Public Sub ActualizarReduccionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal reduccionAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ActualizarReduccionAmenaza
            Dim sql As String
            sql = "UPDATE EstudioAmenaza SET reduccionAmenaza = @reduccionAmenaza WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@reduccionAmenaza", reduccionAmenaza)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Builds the monitoring SAPE view for one study area: every threat that has an
        ''' EstudioAmenazaArea row for the area. Each row carries inherent risk text, and the
        ''' protection chosen at evaluation (EstudioAmenaza.idProteccionEmpresa) with its residual
        ''' text. It also carries the area's monitoring figures: both percentages as floats, plus
        ''' idProteccionEmpresaMonitoreo with its text. Residual value, text and color come from
        ''' dbo.fn_RiesgoResidual on the protection reached through PorcentajePe. The chain also
        ''' needs EstudioAmenaza.idProteccionEmpresaMonitoreo, so threats never saved by
        ''' GuardarPEyRRDeMonitoreoDeAmenaza are left out.
        ''' </summary>
        Public Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' In the proteccionExistente column, the number before " - " is
            ' EstudioAmenazaArea.idProteccionEmpresaMonitoreo itself, converted to text, not a
            ' valorProteccion: id 7 with text T shows "7 - T". No seleccion or tieneControl filter
            ' applies; the link to the area alone decides which threats appear.
            Dim sql As String = "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, NivelProteccion.colorNivel, Convert(VarChar, RiesgoInherente.valorRiesgoInherente) + ' - ' + DescripcionModificada.texto AS descripcionRiesgoInherente, Convert(VarChar, protExistenteRiesgoResidual.valorProteccion) + ' - ' + RiesgoDC.texto AS descripcionRiesgoDespuesControles, Convert(Float, EstudioAmenazaArea.proteccionExistenteMonitoreo) AS porcentajePE, Convert(VarChar, EstudioAmenazaArea.idProteccionEmpresaMonitoreo) + ' - ' + dmMonitoreo.texto AS proteccionExistente, Convert(Float, EstudioAmenazaArea.riesgoResidualMonitoreo) AS porcentajeRR, Convert(VarChar, dbo.fn_RiesgoResidual (proteccion.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'V')) + ' - ' + dbo.fn_RiesgoResidual (proteccion.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'D') AS riesgoResidual, dbo.fn_RiesgoResidual (proteccion.valorProteccion, Amenaza.idAmenaza, EstudioAmenaza.idEstudio, 'C') AS colorRR FROM Amenaza INNER JOIN EstudioAmenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza INNER JOIN EstudioAmenazaArea ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaArea.idEstudioAmenaza INNER JOIN EstudioArea ON EstudioArea.idEstudioArea = EstudioAmenazaArea.idEstudioArea INNER JOIN RiesgoInherente ON EstudioAmenaza.idRiesgoInherente = RiesgoInherente.idRiesgo INNER JOIN RiesgoInherenteEmpresa ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo AND RiesgoInherenteEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada ON DescripcionModificada.idDescripcion = RiesgoInherenteEmpresa.idDescripcion INNER JOIN protExistenteRiesgoResidualEmpresa ON protExistenteRiesgoResidualEmpresa.idProteccionEmpresa = EstudioAmenaza.idProteccionEmpresa AND protExistenteRiesgoResidualEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN protExistenteRiesgoResidual ON ProtExistenteRiesgoResidual.idProteccion = protExistenteRiesgoResidualEmpresa.idProteccion INNER JOIN DescripcionModificada AS RiesgoDC ON RiesgoDC.idDescripcion = protExistenteRiesgoResidualEmpresa.idDescripcionRR INNER JOIN protExistenteRiesgoResidualEmpresa AS Monitoreo ON Monitoreo.idProteccionEmpresa = EstudioAmenaza.idProteccionEmpresaMonitoreo AND Monitoreo.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN protExistenteRiesgoResidual AS MonitoreoRR ON MonitoreoRR.idProteccion = Monitoreo.idProteccion INNER JOIN NivelRiesgo ON NivelRiesgo.idNivel = MonitoreoRR.idNivel INNER JOIN DescripcionModificada AS RiesgoResidual ON RiesgoResidual.idDescripcion = Monitoreo.idDescripcionRR INNER JOIN ProtExistenteRiesgoResidualEmpresa AS MonitoreoPE ON MonitoreoPE.idProteccionEmpresa = EstudioAmenazaArea.idProteccionEmpresaMonitoreo INNER JOIN protExistenteRiesgoResidual AS ProteccionMonitoreo ON ProteccionMonitoreo.idProteccion = MonitoreoPE.idProteccion INNER JOIN DescripcionModificada AS dmMonitoreo ON dmMonitoreo.idDescripcion = MonitoreoPE.idDescripcionPE INNER JOIN PorcentajePe ON PorcentajePe.idProteccion = EstudioAmenazaArea.idProteccionEmpresaMonitoreo INNER JOIN ProtExistenteRiesgoResidual AS Proteccion ON Proteccion.idProteccion = PorcentajePe.idProteccion INNER JOIN protExistenteRiesgoResidualEmpresa AS ProteccionEmpresa ON ProteccionEmpresa.idProteccion = Proteccion.idProteccion AND ProteccionEmpresa.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada AS dmPorcentajePE ON dmPorcentajePE.idDescripcion = ProteccionEmpresa.idDescripcionPE INNER JOIN DescripcionModificada AS dmPorcentajeRR ON dmPorcentajeRR.idDescripcion = ProteccionEmpresa.idDescripcionRR INNER JOIN NivelRiesgo AS NivelProteccion ON NivelProteccion.idNivel = Proteccion.idNivel WHERE EstudioAmenazaArea.idEstudioArea = @idEstudioArea ORDER BY Amenaza.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same columns for one study office, reached through EstudioAmenazaOficina. The
        ''' percentages come from the office row (eaof). The monitoring protection, its residual
        ''' function calls and the level color use the study-threat's own
        ''' idProteccionEmpresaMonitoreo. Only threats with tieneControl = 1 appear. The office must
        ''' belong to an area of the same study, and the office row must point at an
        ''' EstudioAmenazaArea row, though none of that area row's figures are selected.
        ''' </summary>
        Public Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, n.colorNivel, (CONVERT(VARCHAR,ri.valorRiesgoInherente) + ' - ' + dm1.texto) as descripcionRiesgoInherente, (CONVERT(VARCHAR,p1.valorProteccion) + ' - ' + dm4.texto) as descripcionRiesgoDespuesControles, (CONVERT(float,eaof.proteccionExistenteMonitoreo)) as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + ' - ' + dm2.texto) as proteccionExistente, (CONVERT(float,eaof.riesgoResidualMonitoreo)) as porcentajeRR, Convert(VarChar, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V')) + ' - ' + dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'D') AS riesgoResidual, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'C') AS colorRR FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao, RiesgoInherenteEmpresa rie, nivelRiesgo n, EstudioAmenazaOficina eaof, EstudioOficina eo, RiesgoInherente ri, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, ProtExistenteRiesgoResidualEmpresa pe1, ProtExistenteRiesgoResidual p1, DescripcionModificada dm2,DescripcionModificada dm3,DescripcionModificada dm4 WHERE eaof.idEstudioOficina = @idEstudioOficina AND eo.idEstudioOficina = eaof.idEstudioOficina AND eo.idEstudio = ea.idEstudio AND eao.idEstudio = ea.idEstudio AND eaof.idEstudioAmenaza = ea.idEstudioAmenaza AND eaof.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea AND eo.idEstudioArea = eao.idEstudioArea AND ea.idAmenaza = a.idAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresa = pe1.idProteccionEmpresa AND pe1.idProteccion = p1.idProteccion AND pe1.idDescripcionRR = dm4.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion AND pe.idProteccion = p.idProteccion AND p.idNivel = n.idNivel ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Category version of the monitoring SAPE view. Its percentages come from
        ''' EstudioAmenaza.proteccionExistenteMonitoreo and riesgoResidualMonitoreo, the study-level
        ''' columns written by GuardarPEyRRDeMonitoreoDeAmenaza, not from any area or office row. It
        ''' requires seleccion = 1 and both idProteccionEmpresa and idProteccionEmpresaMonitoreo set
        ''' on the study-threat.
        ''' </summary>
        Public Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, n.colorNivel, (CONVERT(VARCHAR,ri.valorRiesgoInherente) + ' - ' + dm1.texto) as descripcionRiesgoInherente, (CONVERT(VARCHAR,p1.valorProteccion) + ' - ' + dm4.texto) as descripcionRiesgoDespuesControles, (CONVERT(float,ea.proteccionExistenteMonitoreo)) as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + ' - ' + dm2.texto) as proteccionExistente, (CONVERT(float,ea.riesgoResidualMonitoreo)) as porcentajeRR, Convert(VarChar, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V')) + ' - ' + dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'D') AS riesgoResidual, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'C') as colorRR FROM Amenaza a, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec, RiesgoInherenteEmpresa rie, RiesgoInherente ri, DescripcionModificada dm1, NivelRiesgo n, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, ProtExistenteRiesgoResidualEmpresa pe1, ProtExistenteRiesgoResidual p1, DescripcionModificada dm2,DescripcionModificada dm3,DescripcionModificada dm4 WHERE rae.idEstudioCategoria = @idEstudioCategoria AND rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio=ea.idEstudio AND rae.idRiesgoAmenaza=ra.idRiesgoAmenaza AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ea.idAmenaza = ra.idAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.seleccion = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresa = pe1.idProteccionEmpresa AND pe1.idProteccion = p1.idProteccion AND pe1.idDescripcionRR = dm4.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion AND pe.idProteccion = p.idProteccion AND p.idNivel = n.idNivel ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Scenario version: study-threats linked to the scenario through EstudioAmenazaEscenario.
        ''' It uses the same study-level monitoring percentages and protection lookups as the
        ''' category version. A threat needs seleccion = 1 and both protection ids set.
        ''' </summary>
        Public Function ConsultarSAPEMonitoreoAmenazasAgrupadoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarSAPEMonitoreoAmenazasAgrupadoPorEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, n.colorNivel, (CONVERT(VARCHAR,ri.valorRiesgoInherente) + ' - ' + dm1.texto) as descripcionRiesgoInherente, (CONVERT(VARCHAR,p1.valorProteccion) + ' - ' + dm4.texto) as descripcionRiesgoDespuesControles, (CONVERT(float,ea.proteccionExistenteMonitoreo)) as porcentajePE, (CONVERT(VARCHAR,p.valorProteccion) + ' - ' + dm2.texto) as proteccionExistente, (CONVERT(float,ea.riesgoResidualMonitoreo)) as porcentajeRR, Convert(VarChar, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V')) + ' - ' + dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'D') AS riesgoResidual, dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'C') as colorRR FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaEscenario eae, EstudioEscenario ee, RiesgoInherenteEmpresa rie, RiesgoInherente ri, DescripcionModificada dm1, NivelRiesgo n, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, ProtExistenteRiesgoResidualEmpresa pe1, ProtExistenteRiesgoResidual p1, DescripcionModificada dm2,DescripcionModificada dm3,DescripcionModificada dm4 WHERE eae.idEstudioEscenario = @idEstudioEscenario AND eae.idEstudioEscenario = ee.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEstudio = ea.idEstudio AND ea.idAmenaza = a.idAmenaza AND ea.seleccion = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresa = pe1.idProteccionEmpresa AND pe1.idProteccion = p1.idProteccion AND pe1.idDescripcionRR = dm4.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion AND pe.idProteccion = p.idProteccion AND p.idNivel = n.idNivel ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Drill-down for one cell of the area monitoring grid. It matches the inherent risk value
        ''' and the protection value of the area's own monitoring choice
        ''' (EstudioAmenazaArea.idProteccionEmpresaMonitoreo) exactly. Both tests are plain
        ''' equality, so the cell coordinates must be real values. The risk is reached through
        ''' RiesgoInherenteEmpresa.idRiesgoInherenteEmpresa, as in
        ''' ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE.
        ''' </summary>
        Public Function ConsultarAmenazasDeAreaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioArea As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasDeAreaPorCeldaSemaforoSAPEMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The check eao.idEstudio = ea.idEstudio keeps the study-threat in the same study as
            ' the area.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, p.valorProteccion FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao,  RiesgoInherenteEmpresa rie, RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p WHERE eaa.idEstudioArea = @idEstudioArea AND eaa.idEstudioArea = eao.idEstudioArea AND eao.idEstudio=ea.idEstudio AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente AND eaa.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND p.valorProteccion= @valorProteccion"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            params(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)
            params(2) = New CmdParameter("@valorProteccion", valorProteccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPEMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, p.valorProteccion FROM Amenaza a, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec, RiesgoInherenteEmpresa rie, RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p WHERE rae.idEstudioCategoria = @idEstudioCategoria AND rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio=ea.idEstudio AND rae.idRiesgoAmenaza=ra.idRiesgoAmenaza AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ea.idAmenaza = ra.idAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND Cast(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V') AS Int) = @valorProteccion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            params(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)
            params(2) = New CmdParameter("@valorProteccion", valorProteccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Office cell drill-down with the same filters as the category version. It reaches the
        ''' study-threat through EstudioAmenazaOficina, with the same area and study checks as
        ''' ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina. Unlike that view, it has no
        ''' tieneControl = 1 condition.
        ''' </summary>
        Public Function ConsultarAmenazasDeOficinaPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioOficina As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasDeOficinaPorCeldaSemaforoSAPEMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, p.valorProteccion FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao, RiesgoInherenteEmpresa rie, EstudioAmenazaOficina eaof, EstudioOficina eo, RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p WHERE eaof.idEstudioOficina = @idEstudioOficina AND eo.idEstudioOficina = eaof.idEstudioOficina AND eo.idEstudio = ea.idEstudio AND eao.idEstudio = ea.idEstudio AND eaof.idEstudioAmenaza = ea.idEstudioAmenaza AND eaof.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea  AND eo.idEstudioArea = eao.idEstudioArea AND ea.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND Cast(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V') AS Int) = @valorProteccion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
            params(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)
            params(2) = New CmdParameter("@valorProteccion", valorProteccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Scenario cell drill-down through EstudioAmenazaEscenario. It uses the same risk path and
        ''' the same function-based second coordinate as the category version. No seleccion filter
        ''' is applied.
        ''' </summary>
        Public Function ConsultarAmenazasDeEscenarioPorCeldaSemaforoSAPEMonitoreo(ByVal idEstudioEscenario As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarAmenazasDeEscenarioPorCeldaSemaforoSAPEMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente, p.valorProteccion FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaEscenario eae, EstudioEscenario ee,  RiesgoInherenteEmpresa rie, RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p WHERE eae.idEstudioEscenario = @idEstudioEscenario AND eae.idEstudioEscenario = ee.idEstudioEscenario AND ee.idEstudio = ea.idEstudio AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.idRiesgoInherente = rie.idRiesgoInherenteEmpresa AND rie.idRiesgo = ri.idRiesgo AND ri.valorRiesgoInherente = @valorRiesgoInherente AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND Cast(dbo.fn_RiesgoResidual (p.valorProteccion, a.idAmenaza, ea.idEstudio, 'V') AS Int) = @valorProteccion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            params(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)
            params(2) = New CmdParameter("@valorProteccion", valorProteccion)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Returns a single figure: the average valorProteccion of the monitoring protection for
        ''' the threats with controls in the area, rounded to a whole number. Converting to float
        ''' before AVG avoids integer averaging. For example, values 2, 3 and 3 average 2.67 and
        ''' round to 3, where an integer AVG would give 2. With no matching rows AVG yields NULL,
        ''' yet one row still comes back because the aggregate has no GROUP BY. The value comes from
        ''' EstudioAmenaza.idProteccionEmpresaMonitoreo, not from the area row's own choice.
        ''' </summary>
        Public Function ConsultarPromedioPEMonitoreoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarPromedioPEMonitoreoPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' RiesgoInherenteEmpresa and the three DescripcionModificada aliases act only as
            ' filters here. Nothing from them is selected, but a threat lacking one of those rows
            ' is still left out of the average.
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,p.valorProteccion)),0) AS promedioGeneralEnMonitoreo FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao, RiesgoInherenteEmpresa rie, RiesgoInherente ri, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dm2,DescripcionModificada dm3 WHERE eaa.idEstudioArea = @idEstudioArea AND eaa.idEstudioArea = eao.idEstudioArea AND eao.idEstudio = ea.idEstudio AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Category version of the average, with the same float averaging and rounding over the
        ''' category's study-threats that have tieneControl = 1. Membership is decided by the
        ''' category links alone; seleccion is not tested.
        ''' </summary>
        Public Function ConsultarPromedioPEMonitoreoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarPromedioPEMonitoreoPorCategoriaRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,p.valorProteccion)),0) AS promedioGeneralEnMonitoreo FROM Amenaza a, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec, RiesgoInherenteEmpresa rie, RiesgoInherente ri, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dm2,DescripcionModificada dm3 WHERE rae.idEstudioCategoria = @idEstudioCategoria AND rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio=ea.idEstudio AND rae.idRiesgoAmenaza=ra.idRiesgoAmenaza AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ea.idAmenaza = ra.idAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Scenario version: averages over the study-threats linked to the scenario through
        ''' EstudioAmenazaEscenario with tieneControl = 1, using the study-level monitoring
        ''' protection. For example, protection values 1 and 4 average 2.5, and ROUND(…, 0) turns
        ''' that into 3.
        ''' </summary>
        Public Function ConsultarPromedioPEMonitoreoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarPromedioPEMonitoreoPorEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,p.valorProteccion)),0) AS promedioGeneralEnMonitoreo FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaEscenario eae, EstudioEscenario ee, RiesgoInherenteEmpresa rie, RiesgoInherente ri, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dm2,DescripcionModificada dm3 WHERE eae.idEstudioEscenario = @idEstudioEscenario AND eae.idEstudioEscenario = ee.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ee.idEstudio = ea.idEstudio AND ea.idAmenaza = a.idAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm2.idDescripcion AND pe.idDescripcionRR = dm3.idDescripcion "
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Averages the monitoring percentages recorded per area for one study-threat, giving its
        ''' study-level porcentajePE. Each value is converted to decimal(5,2) first, so it must stay
        ''' below 1000 in magnitude. The average is rounded to two places: areas at 80.00, 65.50 and
        ''' 70.00 average 71.8333 and return 71.83. GROUP BY returns no row when the threat has no
        ''' EstudioAmenazaArea rows, and AVG skips NULL area values.
        ''' </summary>
        Public Function ObtenerPEdeEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ObtenerPEdeEstudioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT ea.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza, ROUND(AVG(CONVERT (Decimal(5,2), eaa.proteccionExistenteMonitoreo)),2) as porcentajePE FROM  EstudioAmenazaArea eaa,EstudioAmenaza ea, Amenaza a  WHERE(eaa.idEstudioAmenaza = @idEstudioAmenaza) AND  eaa.idEstudioAmenaza  = ea.idEstudioAmenaza AND ea.idAmenaza= a.idAmenaza GROUP BY  ea.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza"
            Dim estudioAmenaza As New DsEstudioAmenaza

            Dim ds As New DataSet


            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Stores the study-level monitoring result from the first row. porcentajePE goes to
        ''' proteccionExistenteMonitoreo and porcentajeRR to riesgoResidualMonitoreo;
        ''' idProteccionEmpresaMonitoreo and idPorcentajeMonitoreo are stored as well. The category
        ''' and scenario SAPE views, the averages and ConsultarNumeroAmenazasPorRangoYNivel read
        ''' these columns. EliminarValoresDePEyRRPorAmenaza sets all four back to NULL. No
        ''' zero-to-NULL mapping is applied here, so a 0 id is stored as 0.
        ''' </summary>
        Public Sub GuardarPEyRRDeMonitoreoDeAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.GuardarPEyRRDeMonitoreoDeAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE EstudioAmenaza SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, riesgoResidualMonitoreo = @riesgoResidualMonitoreo, idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, idPorcentajeMonitoreo = @idPorcentajeMonitoreo WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(4) As CmdParameter
            ' ObtenerPEdeEstudioAmenaza and
            ' ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio both return a porcentajePE
            ' column into this same typed table.
            params(0) = New CmdParameter("@proteccionExistenteMonitoreo", estudioAmenaza.TblEstudioAmenaza(0).porcentajePE)
            params(1) = New CmdParameter("@riesgoResidualMonitoreo", estudioAmenaza.TblEstudioAmenaza(0).porcentajeRR)
            ' The SAPE monitoring views inner-join on this id. The threat shows up there only if
            ' the id names a row in ProtExistenteRiesgoResidualEmpresa.
            params(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", estudioAmenaza.TblEstudioAmenaza(0).idProteccionEmpresaMonitoreo)
            params(3) = New CmdParameter("@idEstudioAmenaza", estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)
            params(4) = New CmdParameter("@idPorcentajeMonitoreo", estudioAmenaza.TblEstudioAmenaza(0).idPorcentajeMonitoreo)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Computes monitoring protection from the answers in GuiaAutoaseguramientoControl for one
        ''' monitoring round of a study and company, grouped per study-threat and scenario. For each
        ''' group, porcentajePE is the sum of valorRespuesta divided by five times the answer count,
        ''' times 100, kept as decimal(5,2). That percentage and the group's average inherent risk
        ''' go to dbo.fn_ProteccionMonitoreo. Its 'VP', 'DP' and 'CP' results fill
        ''' idProteccionEmpresaMonitoreo, proteccionExistente and colorNivel. The HAVING clause
        ''' drops groups whose 'VP' result, cast to Int, is 1.
        ''' </summary>
        Public Function ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The 5.0 literal makes the division decimal. Answers 5, 4, 3 and 4 sum to 16, divided
            ' by 4 × 5.0 = 20.0 this gives 0.8, so porcentajePE is 80.00; an integer divisor would
            ' truncate 16 / 20 to 0. Only controls linked to the threat-scenario pair through
            ' EstudioEscenarioAmenazaControl count. RiesgoInherente rows must match the company's
            ' evaluation method.
            Dim sql As String = "SELECT Amenaza.idAmenaza, EstudioAmenaza.idEstudioAmenaza, Amenaza.descripcionAmenaza, Escenario.idEscenario, Escenario.descripcionEscenario, EstudioEscenario.idEstudioEscenario, Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) AS idProteccionEmpresaMonitoreo, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'DP') AS proteccionExistente, dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'CP') AS colorNivel FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN Control ON Control.idControl = AmenazaControl.idControl INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL GROUP BY EstudioAmenaza.idEstudioAmenaza, Amenaza.idAmenaza, Amenaza.descripcionAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario, Escenario.idEscenario, Escenario.descripcionEscenario HAVING Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) <> 1"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            params(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same answer-based calculation as
        ''' ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio, narrowed to one study-threat
        ''' and one scenario. It returns only the 'VP' result, as valorProteccion. There is no
        ''' HAVING clause, so a result of 1 is returned too. When the round has no answers, the
        ''' GROUP BY yields no row and the table is empty.
        ''' </summary>
        Public Function ConsultarValorProteccionAmenazaEnMonitoreo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarValorProteccionAmenazaEnMonitoreo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The GROUP BY fixes one study-threat, so AVG(valorRiesgoInherente) averages that
            ' threat's single risk value across its answer rows and returns that same value.
            Dim sql As String = "SELECT Cast(dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, AVG(RiesgoInherente.valorRiesgoInherente), Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / (Count(1) * 5.0) * 100) AS Decimal (5,2)), 'VP') AS Int) AS valorProteccion FROM EstudioAmenazaControl INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND Amenaza.idAmenaza = AmenazaControl.idAmenaza INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario AND Escenario.idEmpresa = EstudioAmenaza.idEmpresa INNER JOIN Control ON Control.idControl = AmenazaControl.idControl INNER JOIN EstudioEscenarioAmenazaControl ON EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND Control.idControl = EstudioEscenarioAmenazaControl.idControl INNER JOIN GuiaAutoaseguramientoControl ON EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND Control.idControl = GuiaAutoaseguramientoControl.idControl AND GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = GuiaAutoaseguramientoControl.idArea INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = EstudioAmenaza.idRiesgoInherente INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa AND RiesgoInherente.idMetodo = Empresa.idMetodo WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND GuiaAutoaseguramientoControl.idMonitoreo = @idMonitoreo AND EstudioAmenaza.tieneControl = 1 AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL AND EstudioAmenaza.idEstudioAmenaza = @idEstudioAmenaza AND EstudioEscenario.idEstudioEscenario = @idEstudioEscenario GROUP BY EstudioAmenaza.idEstudioAmenaza, GuiaAutoaseguramientoControl.idMonitoreo, EstudioEscenario.idEstudioEscenario"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            params(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            params(3) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(4) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Lists the chosen threats with controls whose after-control range equals idRango and
        ''' whose monitoring protection is at level idNivel. Each row carries its monitoring ids,
        ''' the percentage and the level color. The PorcentajePE row named by idPorcentajeMonitoreo
        ''' must also be at that level.
        ''' </summary>
        Public Function ConsultarNumeroAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarNumeroAmenazasPorRangoYNivel
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' pem and pe follow idProteccionEmpresaMonitoreo, nr is the level of that protection,
            ' and pj is the PorcentajePE row named by idPorcentajeMonitoreo. All are comma joins
            ' and act as inner joins.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ea.idEstudioAmenaza, ea.idRangoDDControles, nr.idNivel,pe.idProteccion,ea.idPorcentajeMonitoreo,ea.proteccionExistenteMonitoreo, ea.idProteccionEmpresaMonitoreo, pe.valorProteccion, nr.colorNivel FROM EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidualEmpresa pem, ProtExistenteRiesgoResidual pe, NivelRiesgo nr, PorcentajePE pj WHERE(ea.idEstudio = @idEstudio) AND  ea.idAmenaza  = a.idAmenaza AND ea.seleccion= 1 AND ea.tieneControl=1 AND ea.idRangoDDControles= @idRangoDDControles AND ea.idProteccionEmpresaMonitoreo = pem.idProteccionEmpresa AND pem.idProteccion = pe.idProteccion AND  pe.idNivel = nr.idNivel AND nr.idNivel = @idNivel AND ea.idPorcentajeMonitoreo = pj.idPorcentaje AND pj.idNivel  = nr.idNivel"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            ' The idRango argument is bound to @idRangoDDControles, so it is compared with the
            ' after-control range, not the before-control one.
            params(1) = New CmdParameter("@idRangoDDControles", idRango)
            params(2) = New CmdParameter("@idNivel", idNivel)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same query as ConsultarNumeroAmenazasPorRangoYNivel, except that the PorcentajePE row
        ''' only has to exist: its level is not compared with idNivel. Like that method, it returns
        ''' the matching rows themselves, and no COUNT is computed in SQL.
        ''' </summary>
        Public Function CantidadAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.CantidadAmenazasPorRangoYNivel
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, ea.idEstudioAmenaza, ea.idRangoDDControles, nr.idNivel,pe.idProteccion,ea.idPorcentajeMonitoreo,ea.proteccionExistenteMonitoreo, ea.idProteccionEmpresaMonitoreo, pe.valorProteccion, nr.colorNivel FROM EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidualEmpresa pem, ProtExistenteRiesgoResidual pe, NivelRiesgo nr, PorcentajePE pj WHERE(ea.idEstudio = @idEstudio) AND  ea.idAmenaza  = a.idAmenaza AND ea.seleccion= 1 AND ea.tieneControl=1 AND ea.idRangoDDControles= @idRangoDDControles AND ea.idProteccionEmpresaMonitoreo = pem.idProteccionEmpresa AND pem.idProteccion = pe.idProteccion AND  pe.idNivel = nr.idNivel AND nr.idNivel = @idNivel AND ea.idPorcentajeMonitoreo = pj.idPorcentaje "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            params(1) = New CmdParameter("@idRangoDDControles", idRango)
            params(2) = New CmdParameter("@idNivel", idNivel)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' For one general improvement plan, lists the study-threats attached through
        ''' PlanMejoramientoAmenaza, along with the plan's idMonitoreo. Each row has inherent and
        ''' after-control risk texts, the monitoring protection text, and residual value and text
        ''' from dbo.fn_RiesgoResidual. The protection reached through idProteccionEmpresaMonitoreo
        ''' is joined twice: once for the PE text and once for the RR description. Both copies must
        ''' have a valorProteccion other than 1. DISTINCT folds identical rows, such as a threat
        ''' attached to the plan more than once.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenDefinicionImpacto(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasQueRequierenDefinicionImpacto
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT DISTINCT pmg.idMonitoreo, ea.idEmpresa, ea.idEstudio, ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, (CONVERT(VARCHAR,ri.valorRiesgoInherente) + ' - ' + dm1.texto) as descripcionRiesgoInherente, (CONVERT(VARCHAR,ri2.valorRiesgoInherente) + ' - ' + dm2.texto)as descripcionRiesgoDespuesControles, (CONVERT(VARCHAR,pe.valorProteccion) + ' - ' + dm3.texto) as descripcionPE, dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ea.idEstudio, 'V') + ' - ' + dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ea.idEstudio, 'D') as descripcionRR FROM EstudioAmenaza ea, DescripcionModificada dm1, DescripcionModificada dm2, DescripcionModificada dm3, DescripcionModificada dm4, RiesgoInherente ri, RiesgoInherenteEmpresa rie, RiesgoInherente ri2, RiesgoInherenteEmpresa rie2, ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidualEmpresa pee1, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidual pe1, Amenaza a, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg Where pmg.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND pmg.idPlanMejoramientoGeneral = pma.idPlanMejoramientoGeneral AND pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dm1.idDescripcion AND ea.idEmpresa = rie.idEmpresa AND ea.idRiesgoDDControles = ri2.idRiesgo AND ri2.idRiesgo = rie2.idRiesgo AND rie2.idDescripcion = dm2.idDescripcion AND ea.idEmpresa = rie2.idEmpresa AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idDescripcionPE = dm3.idDescripcion AND pee.idProteccion = pe.idProteccion AND ea.idProteccionEmpresaMonitoreo = pee1.idProteccionEmpresa AND pee1.idDescripcionRR = dm4.idDescripcion AND pee1.idProteccion = pe1.idProteccion AND ea.idAmenaza = a.idAmenaza AND pe.valorProteccion <> 1 AND pe1.valorProteccion <> 1 ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' For one study and plan, lists each plan threat-scenario entry with its inherent risk and
        ''' the scenario's protection from EstudioAmenazaEscenario.idProteccionEmpresa. The
        ''' protection's residual texts and colors come with it. The IN subquery keeps only entries
        ''' that have at least one AccionTratamiento whose EstadoRecomendacion.valorRecomendacion is
        ''' not 5. An entry with no actions at all is therefore excluded. The plan entry's scenario
        ''' must match the scenario row used, and rows are ordered by scenario, then threat.
        ''' </summary>
        Public Function ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasSinControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT pma.idPlanMejoramientoAmenaza, a.idAmenaza, a.descripcionAmenaza, (CONVERT(VARCHAR, ri.valorRiesgoInherente)+ ' - ' + dri.texto) as descripcionRiesgoInherente, (CONVERT(VARCHAR, pe.valorProteccion)+ ' - ' + dpe.texto) as descripcionPE, e.descripcionEscenario, dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ea.idEstudio, 'V') + ' - ' + dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ea.idEstudio, 'D') as descripcionRR, e.idEscenario, (CONVERT(VARCHAR, pe.valorProteccion)+ ' - ' + drr.texto) as descripcionRR, nr1.colorNivel AS colorPE, nr.colorNivel as colorRI, dbo.fn_RiesgoResidual (pe.valorProteccion, a.idAmenaza, ea.idEstudio, 'C') as colorRR FROM EstudioAmenaza ea, Amenaza a, PlanMejoramientoAmenaza pma, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dri, DescripcionModificada dpe, DescripcionModificada drr, NivelRiesgo nr, NivelRiesgo nr1, EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e WHERE ea.idEstudio = @idEstudio AND pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND eae.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pee.idEmpresa = ea.idEmpresa AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dri.idDescripcion AND rie.idEmpresa = ea.idEmpresa AND ri.idNivel = nr.idNivel AND pe.idProteccion = pee.idProteccion AND pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion AND pe.idNivel = nr1.idNivel AND pee.idEmpresa = ea.idEmpresa AND eae.idEstudioEscenario = ee.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.seleccion = 1 AND e.idEscenario = ee.idEscenario AND ee.idEstudioEscenario = pma.idEstudioEscenario AND pma.idPlanMejoramientoAmenaza IN (SELECT at.idPlanMejoramientoAmenaza FROM AccionTratamiento at, EstadoRecomendacion er WHERE er.idEstadoAccion = at.idEstadoAccion AND er.valorRecomendacion <> 5) ORDER BY e.idEscenario, a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            params(1) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' For the chosen threats of a study, lists every threat-scenario pair with the controls
        ''' recorded for it. The LEFT JOINs keep pairs with no EstudioAmenazaControl row; for those,
        ''' idAmenazaControl and idControl come back as DBNull. A pair with three controls yields
        ''' three rows. The result is returned as a plain DataSet.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaSinControl(ByVal idEstudio As Integer) As DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarEstudioAmenazaSinControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The WHERE clause tests only EstudioAmenaza columns, which keeps the LEFT JOIN rows
            ' that have no match. A condition on EstudioAmenazaControl in the WHERE would act like
            ' an inner join and drop them.
            Dim sql As String = "SELECT EstudioAmenaza.idEstudioAmenaza, EstudioAmenaza.idAmenaza, EstudioAmenazaControl.idAmenazaControl, AmenazaControl.idControl FROM EstudioAmenaza INNER JOIN EstudioAmenazaEscenario On EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario AND EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio LEFT JOIN EstudioAmenazaControl ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza AND EstudioAmenazaControl.idEstudioEscenario = EstudioEscenario.idEstudioEscenario LEFT JOIN AmenazaControl ON AmenazaControl.idAmenazaControl = EstudioAmenazaControl.idAmenazaControl WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.seleccion = 1"

            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            Return ds
        End Function

        ''' <summary>
        ''' Lists the threats of every category selected in the study, taken from the category links
        ''' in RiesgoAmenaza. It does not consult EstudioAmenaza, so a threat appears whether or not
        ''' it has a study-threat row. A threat in two selected categories appears once under each.
        ''' There is no ORDER BY, so row order is whatever the server returns.
        ''' </summary>
        Public Function ReporteAmenazasPorRiesgoCritico(ByVal idEstudio As Integer) As DataSet Implements IDaoEstudioAmenaza.ReporteAmenazasPorRiesgoCritico
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' ec picks the selected categories of the study, ra the threats linked to each of
            ' them, and a and cr supply their texts. The tables are comma-joined.
            Dim sql As String = "SELECT cr.idCategoriaRiesgo,cr.descripcionCategoria,a.idAmenaza,a.descripcionAmenaza , a.detalleAmenaza FROM RiesgoAmenaza ra,EstudioCategoria ec,Amenaza a,CategoriaRiesgo cr " & _
                                " WHERE ec.idEstudio = @idEstudio AND ec.seleccionCategoria = 1 " & _
                                "AND ra.idCategoriaRiesgo = ec.idCategoriaRiesgo  AND a.idAmenaza = ra.idAmenaza  AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo "

            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            Return ds
        End Function

        ''' <summary>
        ''' Lists each study-threat's agent and segment from EstudioAmenazaSegmento. TotalAmenazas
        ''' is computed per row by a correlated subquery: the number of distinct study-threats in
        ''' the same study with that agent and segment. For example, three rows for segment S of
        ''' agent G that belong to two study-threats show TotalAmenazas = 2 on each row. The segment
        ''' must belong to the agent. Rows are ordered by agent, then segment.
        ''' </summary>
        Public Function ReporteAmenazaSegmento(ByVal idEstudio As Integer) As DataSet Implements IDaoEstudioAmenaza.ReporteAmenazaSegmento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' @idEstudio appears twice, in the subquery and in the outer WHERE. The single
            ' parameter below serves both places.
            Dim sql As String = "SELECT ag.idAgente,ag.nombreAgente,ag.interno,s.idSegmento,s.nombreSegmento, a.idAmenaza,a.descripcionAmenaza, " & _
                                "(SELECT COUNT(DISTINCT eas2.idEstudioAmenaza) " & _
                                "FROM EstudioAmenazaSegmento eas2,EstudioAmenaza ea2 " & _
                                "WHERE eas2.idSegmento = eas.idSegmento " & _
                                "AND eas2.idAgente = eas.idAgente " & _
                                "AND eas2.idEstudioAmenaza = ea2.idEstudioAmenaza " & _
                                "AND ea2.idEstudio = @idEstudio) AS TotalAmenazas " & _
                                "FROM EstudioAmenazaSegmento eas,EstudioAmenaza ea,AgenteGenerador ag, Segmento s, Amenaza a " & _
                                "WHERE ea.idEstudio = @idEstudio " & _
                                "AND ea.idEstudioAmenaza = eas.idEstudioAmenaza " & _
                                "AND ag.idAgente = eas.idAgente " & _
                                "AND s.idSegmento = eas.idSegmento " & _
                                "AND s.idAgente = eas.idAgente " & _
                                "AND a.idAmenaza = ea.idAmenaza " & _
                                "ORDER BY ag.idAgente,s.idSegmento "

            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            Return ds
        End Function

        ''' <summary>
        ''' Office version of the average. It uses the office row's own
        ''' EstudioAmenazaOficina.idProteccionEmpresaMonitoreo, while the area, category and
        ''' scenario averages use the study-level column. The float averaging, whole-number rounding
        ''' and single NULL row when nothing matches are the same.
        ''' </summary>
        Public Function ConsultarPromedioPEMonitoreoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarPromedioPEMonitoreoPorOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' eaa and eao only tie the office row to an area of the same study; none of their
            ' columns are selected.
            Dim sql As String = "SELECT ROUND(AVG(CONVERT(float,p.valorProteccion)),0) AS promedioGeneralEnMonitoreo FROM Amenaza a, EstudioAmenaza ea, EstudioAmenazaArea eaa, EstudioArea eao, RiesgoInherenteEmpresa rie, EstudioAmenazaOficina eaof, EstudioOficina eo, RiesgoInherente ri, ProtExistenteRiesgoResidualEmpresa pe,  ProtExistenteRiesgoResidual p WHERE eaof.idEstudioOficina = @idEstudioOficina AND eo.idEstudioOficina = eaof.idEstudioOficina AND eo.idEstudio = ea.idEstudio AND eao.idEstudio = ea.idEstudio AND eaof.idEstudioAmenaza = ea.idEstudioAmenaza AND eaof.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea AND eo.idEstudioArea = eao.idEstudioArea AND ea.idAmenaza = a.idAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idRiesgo = ri.idRiesgo AND eaof.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion"
            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Reads only the tieneControl flag of one study-threat, the flag ActualizarHayControl
        ''' writes. NULL is not mapped here, so an unset flag arrives as DBNull. An unknown key
        ''' gives an empty table.
        ''' </summary>
        Public Function ConsultarSiAmenazaTieneControl(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ConsultarSiAmenazaTieneControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.tieneControl FROM EstudioAmenaza ea WHERE ea.idEstudioAmenaza = @idEstudioAmenaza "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Runs on the caller's db, in its transaction.
        ''' </summary>
        Public Sub ActualizarUsuarioDeEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) Implements IDaoEstudioAmenaza.ActualizarUsuarioDeEstudioAmenaza
            ' Changes only idUsuario, the same column InsertarAmenaza sets when it creates the
            ' row.
            Dim sql As String = "UPDATE EstudioAmenaza SET idUsuario = @idUsuario WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@idUsuario", idUsuario)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Lists the chosen threats with controls of a study, with their after-control frequency
        ''' and range ids (0 when NULL) and valorTotalActivo. valorTotalActivo is not wrapped in
        ''' ISNULL, so an unsaved amount arrives as DBNull here but as 0 from
        ''' ConsultarCostoControlesAndValorActivosPorAmenaza. Unlike
        ''' ConsultarAmenazasPorIdEstudioQuePasanACuatro, there is no selected-category check.
        ''' </summary>
        Public Function ConsultarAmenazasParaAnalisisCostoBeneficio(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasParaAnalisisCostoBeneficio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, ea.idEstudio, a.descripcionAmenaza,a.detalleAmenaza,ea.seleccion, ISNULL(ea.idFrecuenciaDDControles,0)AS  idFrecuenciaDDControles,ISNULL(ea.idRangoDDControles,0) AS idRangoDDControles, ea.valorTotalActivo FROM EstudioAmenaza ea, Amenaza a WHERE ea.idEstudio = @idEstudio AND ea.idAmenaza=a.idAmenaza AND ea.seleccion = 1 AND ea.tieneControl = 1 ORDER BY a.idAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Same row as ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza, but both exposure factors
        ''' are also wrapped in ISNULL(…, 0), so every numeric field is non-NULL. It gets its
        ''' connection from the locator instead of taking the caller's db.
        ''' </summary>
        Public Function ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT  ea.idEstudioAmenaza, ea.idRiesgoInherente, dm1.texto as descripcionRiesgoInherente, dm2.texto as descripcionRiesgoDespuesControles, dm3.texto as frecuenciaAC, foe1.numeroVecesAno as numeroVecesAC, dm4.texto as frecuenciaDC, foe2.numeroVecesAno as numeroVecesDC, ISNULL(ea.valorTotalActivo, 0) as valorTotalActivo, ISNULL(ea.factorExposicionAntesControl,0) as factorExposicionAntesControl, ISNULL(ea.factorExposicionDespuesControl,0) as factorExposicionDespuesControl, ISNULL(ea.perdidaSimpleAdCtrl, 0) as perdidaSimpleAdCtrl, ISNULL(ea.perdidaSimpleDdCtrl, 0) as perdidaSimpleDdCtrl, ISNULL(ea.perdidaAnualAdCtrl, 0) as perdidaAnualAdCtrl, ISNULL(ea.perdidaAnualDdCtrl, 0) as perdidaAnualDdCtrl, ISNULL(ea.costoTotalControl, 0) as costoTotalControl, ISNULL(ea.beneficioSeguridad, 0) as beneficioSeguridad, ISNULL(ea.reduccionAmenaza, 0) as reduccionAmenaza, rp.valorInicial as valorInicialAC, rp.valorFinal as valorFinalAC, rpd.valorInicial as valorInicialDC, rpd.valorFinal as valorFinalDC FROM EstudioAmenaza ea, RiesgoInherente ri1, RiesgoInherente ri2, DescripcionModificada dm1, RiesgoInherenteEmpresa rie1, RiesgoInherenteEmpresa rie2, DescripcionModificada dm2, DescripcionModificada dm3, FrecuenciaOcurrenciaEmpresa foe1, DescripcionModificada dm4, FrecuenciaOcurrenciaEmpresa foe2, RangoPerdidaEmpresa rp, RangoPerdidaEmpresa rpd WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND ea.tieneControl = 1 AND ea.idRiesgoInherente = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = dm1.idDescripcion AND ea.idEmpresa = rie1.idEmpresa AND ea.idRiesgoDDControles = ri2.idRiesgo AND ri2.idRiesgo = rie2.idRiesgo AND rie2.idDescripcion = dm2.idDescripcion AND ea.idEmpresa = rie2.idEmpresa AND ea.idFrecuencia = foe1.idFrecuencia AND foe1.idDescripcion = dm3.idDescripcion AND ea.idFrecuenciaDDControles = foe2.idFrecuencia AND foe2.idDescripcion = dm4.idDescripcion AND ea.idRango = rp.idRango AND ea.idRangoDDControles = rpd.idRango "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Returns the asset value and total control cost of one study-threat, both read as 0 when
        ''' NULL. costoTotalControl is the value ActualizarCostoTotalControlesEnEstudioAmenaza
        ''' writes.
        ''' </summary>
        Public Function ConsultarCostoControlesAndValorActivosPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoEstudioAmenaza.ConsultarCostoControlesAndValorActivosPorAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT idEstudioAmenaza, ISNULL(valorTotalActivo, 0) as valorTotalActivo, ISNULL(costoTotalControl, 0) as costoTotalControl FROM EstudioAmenaza WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Clears the study-level monitoring result: the two percentages and two ids written by
        ''' GuardarPEyRRDeMonitoreoDeAmenaza all become NULL. Afterwards, queries that inner-join on
        ''' idProteccionEmpresaMonitoreo no longer return the threat. These include the category and
        ''' scenario SAPE monitoring views and the monitoring averages. Runs on the caller's db.
        ''' </summary>
        Public Sub EliminarValoresDePEyRRPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.EliminarValoresDePEyRRPorAmenaza

            ' All four values are passed as DBNull.Value through parameters. The statement keeps
            ' the same SET list as GuardarPEyRRDeMonitoreoDeAmenaza.
            Dim sql As String = "UPDATE EstudioAmenaza SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, riesgoResidualMonitoreo = @riesgoResidualMonitoreo, idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, idPorcentajeMonitoreo = @idPorcentajeMonitoreo  WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@proteccionExistenteMonitoreo", DBNull.Value)
            params(2) = New CmdParameter("@riesgoResidualMonitoreo", DBNull.Value)
            params(3) = New CmdParameter("@idProteccionEmpresaMonitoreo", DBNull.Value)
            params(4) = New CmdParameter("@idPorcentajeMonitoreo", DBNull.Value)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Clears the three after-control columns that GuardarEvaluacionAmenazaDDControles writes,
        ''' setting each to NULL. Despite the name, tieneControl and the monitoring columns are left
        ''' unchanged; ActualizarHayControl and EliminarValoresDePEyRRPorAmenaza change those. Reads
        ''' that inner-join on the cleared columns then drop the threat, such as the before/after
        ''' comparisons and the cost-benefit analysis.
        ''' </summary>
        Public Sub EliminarValoresDePEyRRAndTieneControlPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.EliminarValoresDePEyRRAndTieneControlPorAmenaza
            Dim sql As String = "UPDATE EstudioAmenaza SET idFrecuenciaDDControles = @idFrecuenciaDDControles, idRangoDDControles = @idRangoDDControles, idRiesgoDDControles = @idRiesgoDDControles WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(3) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@idFrecuenciaDDControles", DBNull.Value)
            params(2) = New CmdParameter("@idRangoDDControles", DBNull.Value)
            params(3) = New CmdParameter("@idRiesgoDDControles", DBNull.Value)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Audit counterpart of ObtenerPEdeEstudioAmenaza. It uses the same per-area average,
        ''' decimal(5,2) conversion and two-place rounding, taken from
        ''' EstudioAmenazaArea.proteccionExistenteAuditoria instead of the monitoring column.
        ''' </summary>
        Public Function ObtenerPEdeEstudioAmenazaParaAuditoriaCumplControles(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.ObtenerPEdeEstudioAmenazaParaAuditoriaCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT ea.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza, ROUND(AVG(CONVERT (decimal(5,2), eaa.proteccionExistenteAuditoria)),2) as porcentajePE FROM  EstudioAmenazaArea eaa,EstudioAmenaza ea, Amenaza a  WHERE(eaa.idEstudioAmenaza = @idEstudioAmenaza) AND  eaa.idEstudioAmenaza  = ea.idEstudioAmenaza AND ea.idAmenaza= a.idAmenaza GROUP BY  ea.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza"
            Dim estudioAmenaza As New DsEstudioAmenaza

            Dim ds As New DataSet


            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Stores the audit result in the Auditoria columns from the first row. The ids come from
        ''' the row fields idProteccionEmpresaMonitoreo and idPorcentajeMonitoreo and land in
        ''' idProteccionEmpresaAuditoria and idPorcentajeAuditoria. The audit values must therefore
        ''' be placed in those monitoring-named fields. Gets its connection from the locator.
        ''' </summary>
        Public Sub GuardarPEyRRDeAuditoriaCumplControlesDeAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza) Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza.GuardarPEyRRDeAuditoriaCumplControlesDeAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE EstudioAmenaza SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, riesgoResidualAuditoria = @riesgoResidualAuditoria, idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, idPorcentajeAuditoria = @idPorcentajeAuditoria WHERE idEstudioAmenaza = @idEstudioAmenaza"

            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@proteccionExistenteAuditoria", estudioAmenaza.TblEstudioAmenaza(0).porcentajePE)
            params(1) = New CmdParameter("@riesgoResidualAuditoria", estudioAmenaza.TblEstudioAmenaza(0).porcentajeRR)
            params(2) = New CmdParameter("@idProteccionEmpresaAuditoria", estudioAmenaza.TblEstudioAmenaza(0).idProteccionEmpresaMonitoreo)
            params(3) = New CmdParameter("@idPorcentajeAuditoria", estudioAmenaza.TblEstudioAmenaza(0).idPorcentajeMonitoreo)
            params(4) = New CmdParameter("@idEstudioAmenaza", estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

#End Region

    End Class
End Namespace
