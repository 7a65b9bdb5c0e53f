' Reads and writes EscenarioArea rows, which link a scenario of a study (EstudioEscenario) to an
' area of that study (EstudioArea) and carry an ocurrencia value and a company protection entry.
' Queries get the IDataBase from LocalizadorAccesoDatos and merge their first table into
' TblEscenarioArea, or into TblControl. The insert and the update instead use the IDataBase
' supplied by the caller and read their values from the first row of the given dataset.
' AsignarPEAndRRToAreaOrganizacional sets the idProteccionEmpresa that
' ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario joins on, so an area appears there only after
' a protection is assigned. The two report methods return the filled DataSet untyped.
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Class DaoEscenarioArea
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea
        ''' <summary>
        ''' Returns the threats that apply to both a scenario and an area of a study. A threat
        ''' counts only if the same EstudioAmenaza row is linked to the scenario
        ''' (EstudioAmenazaEscenario) and to the area (EstudioAmenazaArea), and is marked seleccion
        ''' = 1. Its Amenaza must also be tied through RiesgoAmenaza to at least one category
        ''' selected in that same study. The subquery is correlated on ea.idEstudio, so a category
        ''' selected in another study does not qualify the threat.
        ''' </summary>
        Public Function ConsultarAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarAmenazasEnEscenarioAndDependencia
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ee.idEstudioEscenario, eao.idEstudioArea, a.idAmenaza ,a.descripcionAmenaza " & _
                                        "FROM Amenaza a, EstudioAmenazaEscenario eae, EstudioAmenaza ea, EstudioEscenario ee, EstudioArea eao, EstudioAmenazaArea eaa " & _
                                        "WHERE eae.idEstudioEscenario = @idEstudioEscenario AND eae.idEstudioAmenaza=ea.idEstudioAmenaza AND ea.idAmenaza=a.idAmenaza AND eae.idEstudioEscenario = ee.idEstudioEscenario " & _
                                        "AND eao.idEstudioArea = @idEstudioArea AND eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND eae.idEstudioAmenaza = eaa.idEstudioAmenaza AND ea.seleccion=1 " & _
                                        "AND a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza FROM RiesgoAmenaza INNER JOIN RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idRiesgoAmenaza = RiesgoAmenaza.idRiesgoAmenaza " & _
                                        "INNER JOIN  EstudioCategoria ON EstudioCategoria.idEstudioCategoria = RiesgoAmenazaEstudio.idEstudioCategoria WHERE EstudioCategoria.idEstudio = ea.idEstudio AND EstudioCategoria.seleccionCategoria = 1) " & _
                                        "ORDER BY a.idAmenaza"
            Dim resultado As New DsEscenarioArea
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            parameters(1) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            ' Merge with its default schema action adds any selected column TblEscenarioArea does
            ' not already define, so the threat columns reach the caller.
            resultado.TblEscenarioArea.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Fetches the link row for one scenario/area pair, giving its id and ocurrencia. An empty
        ''' TblEscenarioArea means no link exists for that pair, and several rows come back if
        ''' several links exist.
        ''' </summary>
        Public Function ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ea.idEscenarioArea, ea.ocurrencia FROM EscenarioArea ea WHERE ea.idEstudioEscenario = @idEstudioEscenario AND ea.idEstudioArea = @idEstudioArea"
            Dim resultado As New DsEscenarioArea
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            parameters(1) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblEscenarioArea.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Inserts only the first row of TblEscenarioArea, using its idEstudioEscenario and
        ''' idEstudioArea; ocurrencia and idProteccionEmpresa are not written here. The appended
        ''' SELECT SCOPE_IDENTITY() makes ExecuteScalar return the identity generated by this insert
        ''' in the same scope. CInt converts that numeric value to the new key.
        ''' </summary>
        Public Function InsertarEscenarioArea(ByVal escenarioArea As DsEscenarioArea, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.InsertarEscenarioArea
            Dim idEscenarioArea As Integer
            Dim sqlst As String = "INSERT INTO EscenarioArea " & _
                        "(	idEstudioEscenario," & _
                        "	idEstudioArea) VALUES( " & _
                         "@idEstudioEscenario," & _
                         "	@idEstudioArea); SELECT SCOPE_IDENTITY(); "
            Dim parameters() As CmdParameter = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", escenarioArea.TblEscenarioArea(0).idEstudioEscenario)
            parameters(1) = New CmdParameter("@idEstudioArea", escenarioArea.TblEscenarioArea(0).idEstudioArea)
            idEscenarioArea = CInt(db.ExecuteScalar(sqlst, CommandType.Text, parameters))
            ' Writing the new id back into the row lets the same dataset go on to
            ' ActualizarEscenarioArea, whose WHERE clause uses idEscenarioArea.
            escenarioArea.TblEscenarioArea(0).idEscenarioArea = idEscenarioArea
            Return idEscenarioArea
        End Function

        ''' <summary>
        ''' Overwrites all three columns of the row identified by idEscenarioArea, taking the values
        ''' from the first dataset row. The row must already carry its id, as InsertarEscenarioArea
        ''' leaves it. The returned id is read back from the dataset, not from the database, so it
        ''' is returned even when no row matched.
        ''' </summary>
        Public Function ActualizarEscenarioArea(ByVal escenarioArea As DsEscenarioArea, ByVal db As IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ActualizarEscenarioArea
            Dim idEscenarioArea As Integer
            Dim sqlst As String = "UPDATE EscenarioArea " & _
                                    "SET idEstudioEscenario = @idEstudioEscenario, " & _
                                    "idEstudioArea = @idEstudioArea, " & _
                                    "ocurrencia = @ocurrencia " & _
                                    "WHERE idEscenarioArea = @idEscenarioArea"

            Dim parameters() As CmdParameter = New CmdParameter(3) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", escenarioArea.TblEscenarioArea(0).idEstudioEscenario)
            parameters(1) = New CmdParameter("@idEstudioArea", escenarioArea.TblEscenarioArea(0).idEstudioArea)
            parameters(2) = New CmdParameter("@ocurrencia", escenarioArea.TblEscenarioArea(0).ocurrencia)
            parameters(3) = New CmdParameter("@idEscenarioArea", escenarioArea.TblEscenarioArea(0).idEscenarioArea)
            ' ExecuteCommand runs the update without reading back any value.
            db.ExecuteCommand(sqlst, CommandType.Text, parameters)
            idEscenarioArea = escenarioArea.TblEscenarioArea(0).idEscenarioArea
            Return idEscenarioArea
        End Function

        ''' <summary>
        ''' ISNULL turns a missing idProteccionEmpresa into 0, so areas with no protection entry
        ''' still appear, with 0 standing for none assigned. The joins to EstudioArea and
        ''' AreaOrganizacional add the area id and name.
        ''' </summary>
        Public Function ConsultarAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarAreasAsociadasAIdEstudioEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ea.idEscenarioArea,ea.idEstudioEscenario,ea.idEstudioArea,a.idArea, a.nombreArea, ISNULL(ea.idProteccionEmpresa,0) AS idProteccionEmpresa FROM EscenarioArea ea, AreaOrganizacional a, EstudioArea eAr " & _
                                  "WHERE(ea.idestudioescenario = @idEstudioEscenario) AND ea.idEstudioArea =eAr.idEstudioArea AND eAr.idArea = a.idArea"

            Dim resultado As New DsEscenarioArea
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblEscenarioArea.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Gathers the controls tied to threats shared by the link's scenario and its area. A
        ''' scenario threat link must have controls in EstudioEscenarioAmenazaControl, and the same
        ''' threat must also be linked to the link's area through EstudioAmenazaArea. DISTINCT
        ''' collapses a control reached through several threats into one row, and the result goes
        ''' into DsControl.TblControl.
        ''' </summary>
        Public Function ConsultarControlesRelacionadosConAreas(ByVal idEscenarioArea As Integer) As DsControl Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarControlesRelacionadosConAreas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT DISTINCT c.idControl,c.descripcionControl FROM Control c,EscenarioArea ea, EstudioAmenazaEscenario eae, EstudioEscenarioAmenazaControl eeac, EstudioAmenazaArea eaa " & _
            "WHERE ea.idEscenarioArea = @idEscenarioArea AND ea.idEstudioEscenario = eae.idEstudioEscenario AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario AND eeac.idControl = c.idControl AND " & _
            "eae.idEstudioAmenaza = eaa.idEstudioAmenaza AND ea.idEstudioArea = eaa.idEstudioArea ORDER BY c.idControl "

            Dim resultado As New DsControl
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEscenarioArea", idEscenarioArea)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblControl.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Uses the same scenario/area threat filter as ConsultarAmenazasEnEscenarioAndDependencia,
        ''' without the selected-category subquery. It adds each threat link's protection entry,
        ''' with its value and its protection and residual-risk texts. Threats whose scenario link
        ''' has no idProteccionEmpresa drop out, because the join is inner.
        ''' </summary>
        Public Function ConsultarPEAndRRDeAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarPEAndRRDeAmenazasEnEscenarioAndDependencia
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ee.idEstudioEscenario, eao.idEstudioArea, a.idAmenaza ,a.descripcionAmenaza, eae.idProteccionEmpresa, p.valorProteccion, dm.texto as proteccionExistente,dm1.texto as riesgoResidual " &
                                        "FROM Amenaza a, EstudioAmenazaEscenario eae, EstudioAmenaza ea, EstudioEscenario ee, EstudioArea eao, EstudioAmenazaArea eaa,ProtExistenteRiesgoResidual p, DescripcionModificada dm, DescripcionModificada dm1,ProtExistenteRiesgoResidualEmpresa pe " &
                                        "WHERE(eae.idEstudioEscenario =@idEstudioEscenario) AND eae.idEstudioAmenaza=ea.idEstudioAmenaza AND ea.idAmenaza=a.idAmenaza AND eae.idEstudioEscenario = ee.idEstudioEscenario " &
                                        "AND eao.idEstudioArea = @idEstudioArea AND eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND eae.idEstudioAmenaza = eaa.idEstudioAmenaza AND ea.seleccion=1 AND eae.idProteccionEmpresa=pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm.idDescripcion AND " &
                                        " pe.idDescripcionRR = dm1.idDescripcion ORDER BY a.idAmenaza"
            Dim resultado As New DsEscenarioArea
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            parameters(1) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblEscenarioArea.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Stores a company protection entry on one EscenarioArea row. This is what makes that area
        ''' visible to ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario.
        ''' </summary>
        Public Sub AsignarPEAndRRToAreaOrganizacional(ByVal idEscenarioArea As Integer, ByVal idProteccionEmpresa As Integer) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.AsignarPEAndRRToAreaOrganizacional
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "UPDATE EscenarioArea SET idProteccionEmpresa = @idProteccionEmpresa WHERE idEscenarioArea = @idEscenarioArea"

            Dim parameters() As CmdParameter = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idProteccionEmpresa", idProteccionEmpresa)
            parameters(1) = New CmdParameter("@idEscenarioArea", idEscenarioArea)
            Dim idEscenarioAreaAsignado As Integer = CInt(db.ExecuteScalar(sqlst, CommandType.Text, parameters))
        End Sub

        ''' <summary>
        ''' Unlike ConsultarAreasAsociadasAIdEstudioEscenario, the inner join on
        ''' ea.idProteccionEmpresa leaves out areas with no protection assigned. Each remaining area
        ''' comes with its protection value, the protection and residual-risk texts, and the colour
        ''' of the protection's risk level.
        ''' </summary>
        Public Function ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ea.idEscenarioArea,ea.idEstudioEscenario,ea.idEstudioArea,a.idArea, a.nombreArea, ISNULL(p.valorProteccion,0) AS valorProteccion, dm.texto as proteccionExistente, " &
                                  "dm1.texto as riesgoResidual, n.colorNivel FROM EscenarioArea ea, AreaOrganizacional a, EstudioArea eAr, ProtExistenteRiesgoResidualEmpresa pe, " &
                                  "DescripcionModificada dm, DescripcionModificada dm1,ProtExistenteRiesgoResidual p, NivelRiesgo n " &
                                  "WHERE ea.idestudioescenario = @idestudioescenario AND ea.idEstudioArea =eAr.idEstudioArea AND eAr.idArea = a.idArea AND " &
                                  "ea.idProteccionEmpresa = pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND pe.idDescripcionPE = dm.idDescripcion AND  pe.idDescripcionRR = dm1.idDescripcion" &
                                  " AND pe.idProteccion = p.idProteccion AND p.idNivel = n.idNivel"

            Dim resultado As New DsEscenarioArea
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblEscenarioArea.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Reports every scenario/area link in a study, with the scenario, the area name and
        ''' ocurrencia; the study filter is applied through EstudioArea. The DataSet is returned as
        ''' filled, without a typed schema, so callers read columns by the names in the SELECT list.
        ''' </summary>
        Public Function ReporteRelacionEscenariosAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ReporteRelacionEscenariosAreasOrganizacionales
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT e.idEscenario,e.descripcionEscenario,ao.idArea,ao.nombreArea,esa.ocurrencia" & _
                        " FROM EscenarioArea esa,EstudioArea ea, AreaOrganizacional ao, EstudioEscenario ee,Escenario e " & _
                        " WHERE ea.idEstudio = @idEstudio AND esa.idEstudioArea = ea.idEstudioArea " & _
                        " AND ao.idArea = ea.idArea " & _
                        " AND ee.idEstudioEscenario = esa.idEstudioEscenario " & _
                        " AND e.idEscenario = ee.idEscenario"

            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            Return ds
        End Function

        ''' <summary>
        ''' Lists the control objectives assigned to each scenario of a study through
        ''' EscenarioObjetivoEstudio. Rows are ordered by scenario and then by objective id, so all
        ''' rows of one scenario stay together.
        ''' </summary>
        Public Function ReporteObjetivosControlEscenario(ByVal idEstudio As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEscenarioArea.ReporteObjetivosControlEscenario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT e.idEscenario,e.descripcionEscenario,oc.idObjetivo,oc.descripcionObjetivo,oc.detalleObjetivo" & _
                        " FROM EscenarioObjetivoEstudio eoe,EstudioEscenario ee,Escenario e,EscenarioObjetivo eo, " & _
                        " ObjetivoControl oc WHERE ee.idEstudio = @idEstudio AND ee.idEstudioEscenario = eoe.idEstudioEscenario" & _
                        " AND e.idEscenario = ee.idEscenario AND eo.idEscenarioObjetivo = eoe.idEscenarioObjetivo" & _
                        " AND oc.idObjetivo = eo.idObjetivo ORDER BY e.idEscenario,oc.idObjetivo"

            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            Return ds
        End Function
    End Class

End Namespace
