' Handles the organizational areas of a study. It answers queries on areas, the threats in each
' area, monitoring values and audit compliance, mostly by delegating to the DAO from
' LocalizadorAccesoDatos. Three methods write in their own transaction.
' ConsultarAmenazasPorAreaOrganizacional writes when asked to update states,
' ActualizarDatosMonitoreoActualPorArea upserts monitoring values, and
' ActualizarSeleccionImprimirDeEstudioArea saves print selections. Each of these begins, commits,
' rolls back and rethrows on error, and closes the database in Finally.
Imports Com.Alvozo.Core
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Runtime.CompilerServices
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace GestorSGR
	 Public Class GestorEstudioArea

		''' <summary>
		''' Created on the first getInstance call and shared afterwards.
		''' </summary>
		Private Shared instance As GestorEstudioArea = Nothing

		Private Sub New()

		End Sub
		Public Shared Function getInstance() As GestorEstudioArea

			If IsNothing(instance) Then
				instance = New GestorEstudioArea
			End If
			Return instance
		End Function


		''' <summary>
		''' Goes through the characterization DAO with study and company, unlike the other queries
		''' here, which use the area DAO.
		''' </summary>
		Public Function ConsultarAreasEstudios(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioArea

			Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
			Return daoCaracterizacion.ConsultarAreasPoridEstudioAndIdEmpresa(idEstudio, idEmpresa)

		End Function
		''' <summary>
		''' Calls ConsultarAreasPorEstudioConAmenazasQueTienenControles, whereas
		''' ConsultarAreasOrgAsociadasAIdEstudio calls ConsultarAreasPorIdEstudio.
		''' </summary>
		Public Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarAreasPorEstudioConAmenazasQueTienenControles(idEstudio)
		End Function
		''' <summary>
		''' The area row is read first to find its study; if the lookup returns no row, indexing row
		''' 0 throws before anything else happens.
		''' </summary>
		Public Function ConsultarAmenazasPorAreaOrganizacional(ByVal idEstudioArea As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
            Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
            Dim estudioAreas As DsEstudioArea = daoEstudioArea.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
            Dim idEstudio As Object = estudioAreas.TblEstudioArea(0).idEstudio
            If actualizarEstado Then
                Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    Dim daoProceso As New DaoProceso
                    ' The menu ids of the two steps are used both to choose what to query and as
                    ' thresholds for the check below.
                    Dim idMenuAreaOrg As Integer = daoProceso.ObtenerMenu("AreaOrganizacional")
                    Dim idMenuReporteRi As Integer = daoProceso.ObtenerMenu("ReportesRiesgoInherente")
                    Dim estadoReporteRI As Integer
                    ' The larger of the two menu ids is passed. For example, with
                    ' AreaOrganizacional 5 and ReportesRiesgoInherente 8, the query uses 8.
                    If idMenuAreaOrg > idMenuReporteRi Then
                        estadoReporteRI = daoProceso.UltimoEstadoTerminado(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Cerrado, idMenuAreaOrg)
                    Else
                        estadoReporteRI = daoProceso.UltimoEstadoTerminado(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Cerrado, idMenuReporteRi)
                    End If
                    ' The state calls run unless the returned value exceeds both menu ids. With
                    ' ids 5 and 8, a value of 9 skips the update, while 8 or less runs it.
                    If Not (estadoReporteRI > idMenuAreaOrg And estadoReporteRI > idMenuReporteRi) Then
                        bd.BeginTran()
                        ' Both steps are first set to Creado and then to Cerrado,
                        ' AreaOrganizacional before ReportesRiesgoInherente, all inside one
                        ' transaction.
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.Creado, bd)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", "AreaOrganizacional", EstadoPosible.Creado, bd)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", "AreaOrganizacional", EstadoPosible.Cerrado, bd)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(idEstudio), "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.Cerrado, bd)
                        bd.CommitTran()
                    End If

                Catch ex As Exception
                    bd.RollbackTran()
                    Throw ex
                Finally
                    ' When the check skips the update, Close still runs here without a transaction
                    ' having begun.
                    bd.Close()
                End Try
            End If
            ' The threat query runs whether or not the states were updated, and after bd has been
            ' closed.
            Return daoEstudioArea.ConsultarAmenazasPorIdEstudioArea(idEstudioArea)
        End Function
		Public Function ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto(ByVal idEstudioArea As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto(idEstudioArea, valorProbabilidad, valorImpacto)
		End Function
		Public Function ConsultarEstudioAreaPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
		End Function
		''' <summary>
		''' For each area returned for the study, this copies the protection and residual-risk
		''' monitoring values into a new row tagged with the study's current monitoring id. It
		''' inserts that row when the area has no entry for that monitoring and updates the entry
		''' otherwise. The returned set holds one built row per area handled.
		''' </summary>
		Public Function ActualizarDatosMonitoreoActualPorArea(ByVal idEstudio As Integer) As DsEstudioArea
			Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim dsEstudioArea As New DsEstudioArea
			Dim idEstudioArea As Integer
			' This read happens before the Try, and the study's first row must exist to supply
			' idMonitoreoActual.
			Dim dsEstudio As DsEstudio = daoEstudio.ConsultarDatosPoridEstudio(idEstudio, bd)
			Dim idMonitoreoActual As Integer = dsEstudio.TblEstudio(0).idMonitoreoActual
			Dim dsEstudioAreaEnEstudio As DsEstudioArea
			Dim dsEstudioAreaEnEstudioMonitoreo As DsEstudioArea

			Try
				bd.BeginTran()
				dsEstudioAreaEnEstudio = daoEstudioArea.ConsultarAreasPorIdEstudio(idEstudio)
				dsEstudioAreaEnEstudioMonitoreo = daoEstudioArea.ConsultarAreasDeEstudioParaActualizarVAloresMonitoreoEnEStudioAreaMonitoreo(idEstudio, bd)
				For Each dr As DsEstudioArea.TblEstudioAreaRow In dsEstudioAreaEnEstudioMonitoreo.TblEstudioArea.Rows
					' The row is added to the result table before its fields are set; the typed
					' row stays the same object, so the later assignments still land in the table.
					Dim filaArea As DsEstudioArea.TblEstudioAreaRow = dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow
					dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(filaArea)
					Dim dsEstudioAreaMonitoreoActual As DsEstudioArea
					idEstudioArea = dr.idEstudioArea
					filaArea.idEstudioArea = dr.idEstudioArea
					filaArea.idProteccionEmpresaMonitoreo = dr.idProteccionEmpresaMonitoreo
					filaArea.proteccionExistenteMonitoreo = dr.proteccionExistenteMonitoreo
					filaArea.riesgoResidualMonitoreo = dr.riesgoResidualMonitoreo

					filaArea.idMonitoreo = idMonitoreoActual
					' An empty result means the area has no values yet for this monitoring, so the
					' code inserts; one or more rows means it updates.
					dsEstudioAreaMonitoreoActual = daoEstudioArea.ConsultarAreaEnEstudioAreaMonitoreo(idEstudioArea, idMonitoreoActual, bd)
					If dsEstudioAreaMonitoreoActual.TblEstudioArea.Count = 0 Then
						daoEstudioArea.InsertarDatosDePeYRrPorMonitoreoAndArea(filaArea, bd)
					Else
						daoEstudioArea.ActualizarDatosDePeYRrPorMonitoreoAndArea(filaArea, bd)
					End If
				Next

				bd.CommitTran()

			Catch ex As Exception
				bd.RollbackTran()
				Throw ex
			Finally
				bd.Close()
			End Try
			' The result is reached only after a successful commit, because any exception is
			' rethrown from the Catch.
			Return dsEstudioArea

		End Function
		Public Function ConsultarAreasDeMonitoreoActualPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
            Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
            Return daoEstudioArea.ConsultarDatosDeAreasQuePertenecenAMonitoreoActualPorEstudio(idEstudio)
        End Function
		Public Function ConsultarPromedioPEPorAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina
            Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
            Return daoEstudioArea.ConsultarPromedioPEPorAreaSegunMonitoreoActual(idEstudioArea)
        End Function
		''' <summary>
		''' Counts the selected rows and records on row 0 whether every row is selected. With 4 rows
		''' and 4 selected, seleccionTodo is True; with 3 selected it is False.
		''' </summary>
		Public Function ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioArea
			Dim dsEstudioArea As DsEstudioArea

			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			dsEstudioArea = daoEstudioArea.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
			Dim cantidadRegistros As Integer = dsEstudioArea.TblEstudioArea.Count
			Dim cantidadSeleccionados As Integer = 0
			'Valido si están todas las áreas seleccionadas
            For Each area As DsEstudioArea.TblEstudioAreaRow In dsEstudioArea.TblEstudioArea.Rows
                If area.seleccionado Then
                    cantidadSeleccionados = cantidadSeleccionados + 1
                End If
			Next
			' The flag is kept only on the first row, so callers read it there. With no rows, the
			' empty set is returned as it is.
			If cantidadRegistros = 0 Then
				Return dsEstudioArea
			End If
			If cantidadSeleccionados = cantidadRegistros Then
				dsEstudioArea.TblEstudioArea(0).seleccionTodo = True
			Else
				dsEstudioArea.TblEstudioArea(0).seleccionTodo = False
			End If
			Return dsEstudioArea
		End Function
		''' <summary>
		''' Saves every row's print selection in one transaction, so a failure on any row rolls back
		''' all of them; an empty set just commits with no updates.
		''' </summary>
		Public Sub ActualizarSeleccionImprimirDeEstudioArea(ByVal areas As DsEstudioArea)
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				bd.BeginTran()
				For Each areaRow As DsEstudioArea.TblEstudioAreaRow In areas.TblEstudioArea.Rows
					daoEstudioArea.ActualizarSeleccionImprimirPorIdEstudioArea(areaRow, bd)
				Next
				bd.CommitTran()
			Catch ex As Exception
				bd.RollbackTran()
				Throw ex
			Finally
				bd.Close()
			End Try
		End Sub
		Public Function ConsultarAreasOrgAsociadasAIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarAreasPorIdEstudio(idEstudio)
		End Function
		''' <summary>
		''' Pass-through keyed by audit plan rather than by study.
		''' </summary>
		Public Function ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer) As DsEstudioArea
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)
		End Function
		''' <summary>
		''' Pass-through for the findings of one area within one audit plan.
		''' </summary>
		Public Function ConsultarHallazgosCumplControlesPorArea(ByVal idEstudioArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl
			Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			Return daoEstudioArea.ConsultarHallazgosCumplControlesPorArea(idEstudioArea, idPlanAuditoria)
		End Function
	End Class
End Namespace
