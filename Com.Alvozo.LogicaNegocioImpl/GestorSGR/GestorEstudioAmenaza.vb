' Validates, saves and queries the threats of a risk study, and moves the study's workflow steps
' in the "MetodologiaSistemaGestionDeRiesgos" process as threat data changes. Saving a threat
' first checks its relation sets, its frequency, its range and the value of its impacted assets.
' Before any write, the frequency is mapped to a probability and the range to an impact, and the
' pair gives a risk id from the risk matrix. Write operations take one IDataBase from the
' LocalizadorAccesoDatos locator and run inside BeginTran/CommitTran. On failure they roll back
' and rethrow, and they close the connection in Finally. Most workflow updates run only when the
' consecutive returned by UltimoEstadoTerminado is not greater than the step's menu consecutive.
' Many public queries hand their arguments straight to a DAO and return its dataset unchanged.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.Comunes.Utilidades

Namespace GestorSGR

	''' <summary>
	''' Holds no state apart from the shared instance. Every method works only from its arguments
	''' and from the data-access services it looks up on each call, so two calls never share data
	''' through fields.
	''' </summary>
	Public Class GestorEstudioAmenaza

#Region "Variables"

		''' <summary>
		''' Shared instance handed out by getInstance; it stays Nothing until the first call.
		''' </summary>
		Private Shared instance As GestorEstudioAmenaza = Nothing

#End Region

#Region "Contructor"

		''' <summary>
		''' Private, so callers get the object through getInstance and never construct it directly.
		''' </summary>
		Private Sub New()

		End Sub

#End Region

#Region "Getter"

		''' <summary>
		''' Builds the instance on the first call and returns that same object on every later call.
		''' </summary>
		Public Shared Function getInstance() As GestorEstudioAmenaza
			If IsNothing(instance) Then
				instance = New GestorEstudioAmenaza()
			End If

			Return instance

		End Function

#End Region

#Region "Metodos"

		''' <summary>
		''' Validates a threat's documentation and saves the threat with its vulnerability, agent,
		''' asset, area and scenario relations in one transaction. Row 0 of estudioAmenaza is the
		''' threat being saved. It must carry a nonzero frequency and range. Each relation dataset
		''' must have at least one row. The impacted assets must add up to more than the lower bound
		''' of the range the data layer reports as selected. The inherent risk is derived before the
		''' transaction opens.
		''' </summary>
		Public Sub GuardarEstudioAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad, ByVal dsEstudioAmenazaAgente As DsEstudioAmenazaAgente, _
		                                 ByVal dsEstudioAmenazaActivo As DsEstudioAmenazaActivo, ByVal dsEstudioAmenazaArea As DsEstudioAmenazaArea, ByVal dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario)

			Dim daoAmenaza As IDaoEstudioAmenaza
			Dim daoEstudio As IDaoEstudio
			Dim conn As IDataBase
			Dim gestorEstudioAmenazaVulnerabilidad As GestorEstudioAmenazaVulnerabilidad
			Dim gestorEstudioAmenazaAgente As GestorEstudioAmenazaAgente
			Dim gestorEstudioAmenazaActivo As GestorEstudioAmenazaActivo
			Dim gestorEstudioAmenazaArea As GestorEstudioAmenazaArea
			Dim gestorEstudioAmenazaEscenario As GestorEstudioAmenazaEscenario
			Dim totalActivoImpactados As Decimal
			Dim gestorRangoPerdida As GestorConfiguracion.GestorRangoPerdida

			' The collaborating managers are fetched up front because they are used both in the
			' checks below and inside the transaction.
			gestorEstudioAmenazaVulnerabilidad = GestorEstudioAmenazaVulnerabilidad.getInstance()
			gestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance()
			gestorEstudioAmenazaActivo = GestorEstudioAmenazaActivo.getInstance()
			gestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance()
			gestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
			gestorRangoPerdida = GestorConfiguracion.GestorRangoPerdida.getInstance()


			' Each empty relation set raises a business exception holding one error, with its text
			' taken from the resources. The checks run agents, assets, areas, scenarios, then
			' vulnerabilities, so only the first missing set is reported.
			If dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.Rows.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinAgente)
				ex.agregarError(err)
				Throw ex
			End If
			If dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.Rows.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinActivoImpactado)
				ex.agregarError(err)
				Throw ex
			End If
			If dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinArea)
				ex.agregarError(err)
				Throw ex
			End If

			If dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinEscenario)
				ex.agregarError(err)
				Throw ex
			End If

			If dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad.Rows.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinVulnerabilidad)
				ex.agregarError(err)
				Throw ex
			End If

			If estudioAmenaza.TblEstudioAmenaza(0).idRango <> 0 And dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.Count = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorNoRangoSinActivos)
				ex.agregarError(err)
				Throw ex
			End If

			' The frequency is tested before the range, so a threat missing both is reported as
			' missing its frequency.
			If estudioAmenaza.TblEstudioAmenaza(0).idFrecuencia = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinFrecuencia)
				ex.agregarError(err)
				Throw ex
			End If

			If estudioAmenaza.TblEstudioAmenaza(0).idRango = 0 Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.DocumentacionSinRango)
				ex.agregarError(err)
				Throw ex
			End If

			' The checks above guarantee a nonzero range and at least one asset here, so every
			' save that gets this far tests the asset total against the range.
			If Not estudioAmenaza.TblEstudioAmenaza(0).idRango = 0 And Not dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.Count = 0 Then
				totalActivoImpactados = gestorEstudioAmenazaActivo.ObtenerTotalActivosImpactados(dsEstudioAmenazaActivo)
				Dim dao As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoRangoPerdida
				Dim dsRangoPerdida As DsRangoPerdida
				' The bound comes from the range returned by ImpactoEconomicoSeleccionado for the
				' company and the threat, not from the idRango field on the row.
				Dim idRangoSeleccionado As Integer = dao.ImpactoEconomicoSeleccionado(estudioAmenaza.TblEstudioAmenaza(0).idEmpresa, estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)
				dsRangoPerdida = gestorRangoPerdida.CargarRango(idRangoSeleccionado)
				' The range's valorInicial is scaled by one million. With valorInicial 2 the bound
				' is 2,000,000, so a total of 1,500,000 or exactly 2,000,000 is rejected, while
				' 2,000,001 passes.
				If totalActivoImpactados <= CDbl(dsRangoPerdida.TblRangoPerdida(0).valorInicial) * 1000000 Then
					Dim ex As New ExceptionLogicaNegocio
					Dim err As New ErrorLogicaNegocio
					' The message receives the asset total formatted with no decimals, followed by
					' the scaled lower bound.
					err.Descripcion = String.Format(My.Resources.DescripcionErrores.SumatoriaActivosFueraDeRango, FormatNumber(totalActivoImpactados, 0),
								FormatNumber(dsRangoPerdida.TblRangoPerdida(0).valorInicial * 1000000, -1), 0)
					ex.agregarError(err)
					Throw ex
				End If
			End If

			' GuardarRiesgoInherente runs outside the transaction opened below. Its lookups
			' therefore happen before anything is written, and any failure there stops the save
			' with no partial data.
			If Not estudioAmenaza.TblEstudioAmenaza(0).idFrecuencia = 0 And Not estudioAmenaza.TblEstudioAmenaza(0).idRango = 0 Then
				Dim idRiesgoInherente As Integer = GuardarRiesgoInherente(estudioAmenaza)
				estudioAmenaza.TblEstudioAmenaza(0).idRiesgoInherente = idRiesgoInherente
			Else
				estudioAmenaza.TblEstudioAmenaza(0).idRiesgoInherente = 0
			End If

			' The DAOs are resolved through the service locator on each call, not cached.
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

			' The sum computed for the range check is copied onto the threat row, so it is saved
			' together with the threat.
			estudioAmenaza.TblEstudioAmenaza(0).valorTotalActivo = totalActivoImpactados

			' The connection is obtained only after every validation has passed, so a rejected
			' save never opens a transaction.
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try

				' All writes below share conn. The workflow changes, the threat row, its five
				' relation sets and the study flag therefore commit or roll back together.
				conn.BeginTran()

				Dim idEstudio As Integer
				idEstudio = estudioAmenaza.TblEstudioAmenaza(0).idEstudio
				' Saving documentation puts both the documentation step and the potential-risk
				' valuation step back to EnEstudio, within the same transaction as the data.
				Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
					idEstudio, "MetodologiaSistemaGestionDeRiesgos", _
					"DocumentacionAmenazas", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)

				Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
					idEstudio, "MetodologiaSistemaGestionDeRiesgos", _
					"ValorarRiesgosPotenciales", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)

				Dim idEstudioAmenaza = daoAmenaza.GuardarEstudioAmenaza(estudioAmenaza, conn)

				' Each relation manager receives the same conn, so a failure in any one of them
				' undoes the threat row and the relations written before it.
				gestorEstudioAmenazaVulnerabilidad.GuardarRelacionAmenazaVulnerabilidad(dsEstudioAmenazaVulnerabilidad, conn)

				gestorEstudioAmenazaAgente.GuardarRelacionAmenazaAgente(dsEstudioAmenazaAgente, conn)

				gestorEstudioAmenazaActivo.GuardarRelacionAmenazaActivo(dsEstudioAmenazaActivo, conn)

				gestorEstudioAmenazaArea.GuardarRelacionAmenazaArea(dsEstudioAmenazaArea, conn)

				gestorEstudioAmenazaEscenario.GuardarRelacionAmenazaEscenario(dsEstudioAmenazaEscenario, conn)

				' Every successful threat save flags the study as not finished.
				daoEstudio.ActualizarEstudioTerminado(idEstudio, False, conn)

				conn.CommitTran()

				'Para corregir despues de modificar el historial
				Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
				' Runs after the commit, so this state correction is not part of the transaction.
				' It takes the menu consecutive of the documentation step and passes Pendiente and
				' Terminado to CorregirEstados.
				Dim consecutivoMenu As Integer = daoProceso.ObtenerMenu( _
								"DocumentacionAmenazas")
				daoProceso.CorregirEstados(idEstudio, "MetodologiaSistemaGestionDeRiesgos", consecutivoMenu, _
				                           Core.MaquinaDeEstados.EstadoPosible.Pendiente, Core.MaquinaDeEstados.EstadoPosible.Terminado)

			Catch ex As Exception
				' Any failure is undone and rethrown, including the business exceptions raised by
				' the called managers. Rethrowing with Throw ex makes the stack trace start at
				' this point.
				conn.RollbackTran()
				Throw ex
			Finally
				' The connection is closed on every path, whether the save succeeded or failed.
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Loads every threat of a study and sets terminado on a row only when it has at least one
		''' agent, asset, scenario and area relation and both a frequency and a range.
		''' Vulnerabilities are not counted. A row that fails the test keeps the value the DAO
		''' loaded. For example, 2 agents, 1 asset, 0 scenarios and 3 areas leave the flag as
		''' loaded.
		''' </summary>
		Public Function ConsultarEstudioAmenazaPoridEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAmenaza
			Dim _daoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo
			Dim _daoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente
			Dim _daoEstudioAmenazaArea As IDaoEstudioAmenazaArea
			Dim _daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario


			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			_daoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
			_daoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
			_daoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
			_daoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)

			' The flags are set only on the in-memory rows and are never written back.
			Dim ds As DsEstudioAmenaza = dao.ConsultarEstudioAmenazaPoridEstudio(idEstudio)
			Dim i As Integer
			Dim cantElemAmenaza As Integer
			Dim cantElementoActivo As Integer
			Dim cantElemEscenario As Integer
			Dim cantElemArea As Integer
			For Each Row As DsEstudioAmenaza.TblEstudioAmenazaRow In ds.TblEstudioAmenaza.Rows
				i = Row.idEstudioAmenaza
				' Four count queries run for each threat, so the number of queries grows with the
				' number of threats in the study.
				cantElemAmenaza = _daoEstudioAmenazaAgente.ContarIdEstudioAmenazaEnEstudioAmenazaAgente(i)
				cantElementoActivo = _daoEstudioAmenazaActivo.ContarIdEstudioAmenazaEnEstudioAmenazaActivo(i)
				cantElemEscenario = _daoEstudioAmenazaEscenario.ContarIdEstudioAmenazaEnEstudioAmenazaEscenario(i)
				cantElemArea = _daoEstudioAmenazaArea.ContarIdEstudioAmenazaEnEstudioAmenazaArea(i)
				If cantElemAmenaza <> 0 AndAlso cantElementoActivo <> 0 AndAlso cantElemEscenario <> 0 AndAlso cantElemArea <> 0 AndAlso Row.idFrecuencia <> 0 AndAlso Row.idRango <> 0 Then
					Row.terminado = True
				End If
			Next

			Return ds
		End Function

		''' <summary>
		''' Returns the DAO result as loaded. Unlike the per-study query, no terminado flags are
		''' computed here.
		''' </summary>
		Public Function ConsultarEstudioAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAmenaza
			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Dim ds As DsEstudioAmenaza = dao.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)

			Return ds
		End Function

		''' <summary>
		''' Writes nothing. It maps the threat's frequency to a probability id through the company
		''' frequency row, and its range to an impact id. It then returns the risk id stored for
		''' that probability and impact pair. The first row of each lookup is used, so each lookup
		''' must find a row for the ids on row 0.
		''' </summary>
		Private Function GuardarRiesgoInherente(ByVal estudioAmenaza As DsEstudioAmenaza) As Integer

			Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza
			Dim daoRangoPerdida As IDaoRangoPerdida
			Dim daoRiesgoInherente As IDaoRiesgoInherente

			daoFrecuenciaAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)
			daoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
			daoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)

			Dim dsFrecuenciaOcurrencia As DsFrecuenciaOcurrencia = daoFrecuenciaAmenaza.ConsultarFrecuenciaAmenazaPoridFrecuencia(estudioAmenaza.TblEstudioAmenaza(0).idFrecuencia)
			Dim idProbabilidad As Integer = dsFrecuenciaOcurrencia.TblFrecuenciaOcurrenciaEmpresa(0).idProbabilidad

			Dim dsRangoPerdida As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridRango(estudioAmenaza.TblEstudioAmenaza(0).idRango)
			Dim idImpacto As Integer = dsRangoPerdida.TblRangoPerdida(0).idImpacto

			' The matrix lookup needs both ids. The returned idRiesgo becomes idRiesgoInherente on
			' the caller's row.
			Dim dsRiesgoInherente As DsRiesgoInherente = daoRiesgoInherente.ObtenerRiesgoInherentePorIdProbabilidadAndIdImpacto(idProbabilidad, idImpacto)

			Return dsRiesgoInherente.TblRiesgoInherente(0).idRiesgo

		End Function

		''' <summary>
		''' Queries through the agent DAO rather than the threat DAO and returns its rows unchanged.
		''' </summary>
		Public Function ConsultarAmenazasPorAgenteGenerador(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAgente
			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAgente)

			Dim ds As DsEstudioAmenaza = dao.ConsultarAmenazasPoridAgenteGeneradorAndidEstudio(idEstudio, idAgente)

			Return ds
		End Function

		''' <summary>
		''' Adds a segment filter to the agent query, through the agent-segment DAO.
		''' </summary>
		Public Function ConsultarAmenazasPorAgenteGeneradorAndSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAgenteSegmento
			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAgenteSegmento)

			Dim ds As DsEstudioAmenaza = dao.ConsultarAmenazasPoridAgenteGeneradorAndidSegmentoAndidEstudio(idEstudio, idAgente, idSegmento)

			Return ds
		End Function

		''' <summary>
		''' Loads the study's threats with their inherent risk and writes seleccion = True for every
		''' threat whose inherent risk is not 1. It then flags each row terminado when it has at
		''' least one alternative. With actualizarEstado True, those flags decide the state of the
		''' alternative-selection step.
		''' </summary>
		Public Function ConsultarAmenazasAndRiesgoInherentePorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAmenaza
			Dim _daoEstudioAmenazaAlternativa As IDaoEstudioAmenazaAlternativa
			Dim conn As IDataBase
			Dim dsAmenazas As DsEstudioAmenaza

			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			_daoEstudioAmenazaAlternativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAlternativa)
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			dsAmenazas = New DsEstudioAmenaza
			Dim idEstudioAmenaza As Integer
			Dim seleccionado As Boolean
			Dim totalAmenazas As Integer = 0
			Dim dsTotalAmenazas As DsEstudioAmenaza

			dsTotalAmenazas = dao.ConsultarAmenazasAndRiesgoInherentePorEstudio(idEmpresa, idEstudio)
			For Each rowAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsTotalAmenazas.TblEstudioAmenaza
				' Threats at inherent risk 1 are skipped, so their stored selection is left as it
				' was.
				If rowAmenaza.riesgoInherente <> 1 Then
					' A new row is appended on each pass, but only row 0 is filled and written.
					' Row 0 therefore always holds the current threat when the DAO update runs.
					dsAmenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsAmenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
					idEstudioAmenaza = rowAmenaza.idEstudioAmenaza
					seleccionado = True
					dsAmenazas.TblEstudioAmenaza(0).idEstudioAmenaza = idEstudioAmenaza
					dsAmenazas.TblEstudioAmenaza(0).seleccion = seleccionado
					dao.ActualizarEstudioAmenazaConAmenazasSeleccionadas(dsAmenazas.TblEstudioAmenaza(0), conn)
				End If
			Next
			' The second pass sets terminado from the alternative count. A count of 0 gives False
			' and any other count gives True, replacing the loaded value.
			For Each rowAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsTotalAmenazas.TblEstudioAmenaza
				idEstudioAmenaza = rowAmenaza.idEstudioAmenaza
				Dim cantidadAlternativas As Integer = _daoEstudioAmenazaAlternativa.ContarIdEstudioAmenazaEnEstudioAmenazaAlternativa(idEstudioAmenaza)
				If cantidadAlternativas <> 0 Then
					rowAmenaza.terminado = True
				Else
					rowAmenaza.terminado = False
				End If
			Next
			' The flags must be set before this call because it counts the rows whose terminado is
			' False.
			If actualizarEstado Then
				EstablecerEstadoDeSeleccionAlernativaPorAmenaza(idEmpresa, idEstudio, dsTotalAmenazas)
			End If
			' These rows were read before the selection writes, so their seleccion column shows
			' the values as first loaded.
			Return dsTotalAmenazas
		End Function

		''' <summary>
		''' Decides the state of the alternative-selection step from the rows' terminado flags and
		''' two further checks, and writes it in one transaction. Nothing changes when
		''' UltimoEstadoTerminado returns a value greater than the step's menu consecutive.
		''' </summary>
		Protected Sub EstablecerEstadoDeSeleccionAlernativaPorAmenaza(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal datosAmenaza As DsEstudioAmenaza)
			Dim conn As IDataBase
			Dim contadorAmenazasNoTerminadas As Integer = 0

			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				conn.BeginTran()
				' Counts the rows with terminado False. For example, flags True, False, False give
				' 2, which keeps the step EnEstudio.
				For Each Row As DsEstudioAmenaza.TblEstudioAmenazaRow In datosAmenaza.TblEstudioAmenaza
					If Row.terminado = False Then
						contadorAmenazasNoTerminadas = contadorAmenazasNoTerminadas + 1
					Else
						contadorAmenazasNoTerminadas = contadorAmenazasNoTerminadas
					End If
				Next

				'** Obtener Estado de menú seleccionar alternativa
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
				' The menu and consecutive lookups are not given conn.
				Dim consecutivoMenuSAA As Integer = dp.ObtenerMenu(
					"SeleccionAlternativaTratamientoAmenaza")

				Dim consecutivoUltimoTerminadoSAA As Integer = dp.UltimoEstadoTerminado(idEstudio, _
					"MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenuSAA)

				' Only a returned consecutive no greater than this step's menu consecutive lets
				' the state be touched. A greater value leaves the step as it is.
				If consecutivoUltimoTerminadoSAA <= consecutivoMenuSAA Then
					If contadorAmenazasNoTerminadas <> 0 Then
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																								   "MetodologiaSistemaGestionDeRiesgos",
						   "SeleccionAlternativaTratamientoAmenaza", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
					Else
						' Even with every threat finished, the step stays EnEstudio while
						' ValidaSeleccion is False. That happens when every threat is at inherent
						' risk 1 and unselected, or when there are no threats at all.
						If Not ValidaSeleccion(idEmpresa, idEstudio) Then
							Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																								   "MetodologiaSistemaGestionDeRiesgos",
						   "SeleccionAlternativaTratamientoAmenaza", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
						Else
							' Next, the step stays EnEstudio while EscenariosSinAmenazas returns
							' any row.
							If Not ValidaAmenazaControl(idEmpresa, idEstudio) Then
								Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																								   "MetodologiaSistemaGestionDeRiesgos",
								"SeleccionAlternativaTratamientoAmenaza", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
							Else
								' Only when all three tests pass are both the selection step and
								' the potential-risk valuation step set to Terminado, in that
								' order and in one transaction.
								Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																								   "MetodologiaSistemaGestionDeRiesgos",
																								   "SeleccionAlternativaTratamientoAmenaza", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
								Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																								   "MetodologiaSistemaGestionDeRiesgos",
																								   "ValorarRiesgosPotenciales", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
							End If
						End If
					End If
				End If
				conn.CommitTran()
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Reloads the study's threats through a DAO built directly, not through the locator.
		''' Returns True as soon as a row has inherent risk above 1. Otherwise it counts the rows at
		''' risk 1 that are unselected and returns False only when that count equals the row total.
		''' Risks 1 and 1, both unselected, give False. Risks 1 and 1 with one selected give True.
		''' No rows give 0 = 0, so False.
		''' </summary>
		Private Function ValidaSeleccion(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As Boolean
			Dim daoAmenaza As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenaza
			Dim ds As DsEstudioAmenaza
			Dim cantTot As Integer
			Dim cantSiTieneControl As Integer = 0

			ds = daoAmenaza.ConsultarAmenazasAndRiesgoInherentePorEstudio(idEmpresa, idEstudio)
			' The total includes every row, so a row below risk 1 is never counted and makes the
			' result True.
			cantTot = ds.Tables(0).Rows.Count
			For Each dr As DataRow In ds.Tables(0).Rows
				If (dr("riesgoInherente") > 1) Then
					Return True
				ElseIf ((dr("riesgoInherente") = 1) And (Not dr("seleccion"))) Then
					cantSiTieneControl = cantSiTieneControl + 1
				End If
			Next
			Return Not cantSiTieneControl = cantTot
		End Function

		''' <summary>
		''' Returns True only when the first table of EscenariosSinAmenazas is empty for the company
		''' and study.
		''' </summary>
		Private Function ValidaAmenazaControl(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As Boolean
			Dim daoAmenazaControl As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaControl
			Dim ds As DataSet

			ds = daoAmenazaControl.EscenariosSinAmenazas(idEmpresa, idEstudio)
			If ds.Tables(0).Rows.Count > 0 Then
				Return False
			Else
				Return True
			End If
		End Function

		''' <summary>
		''' Saves the seleccion flag of every threat row in one transaction. For each row saved as
		''' unselected, it resets that threat's scenario evaluations and updates its control
		''' relations. The first row is then reread to find the study, which is flagged unfinished,
		''' and its scenario-versus-area matrix step is reopened. An empty dataset fails at that
		''' reread, and the transaction is rolled back.
		''' </summary>
		Public Sub GuardarSeleccionAmenazas(ByVal dsSeleccionAmenazas As DsEstudioAmenaza)

			Dim daoEstudioAmenaza As IDaoEstudioAmenaza
			Dim daoEstudio As IDaoEstudio
			Dim daoAmenaza As IDaoEstudioAmenaza
			Dim conn As IDataBase
			Dim controlAmenaza As IDaoEstudioAmenazaControl
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			controlAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
			daoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
			daoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim gestorEstudioGeneral As GestorEstudio
			gestorEstudioGeneral = GestorEstudio.getInstance()
			Try
				conn.BeginTran()
				Dim i As Integer
				Dim dsRow As DataRow
				Dim dsSeleccionAmenazas2 As DsEstudioAmenaza
				i = 0
				' The loop walks Tables(0) while i indexes TblEstudioAmenaza. Both must refer to
				' the same table for the row written and the row tested to match.
				For Each dsRow In dsSeleccionAmenazas.Tables(0).Rows
					daoAmenaza.ActualizarEstudioAmenazaConAmenazasSeleccionadas(dsRow, conn)
					' Selected rows are only written. Unselected rows also have their dependent
					' scenario and control data changed.
					If dsSeleccionAmenazas.TblEstudioAmenaza(i).seleccion = False Then

						' Runs on conn, so the scenario resets belong to the same transaction as
						' the selection write.
						Me.ActualizarValoresDeAmenazaEnRelacionesConEscenarios( _
						  dsSeleccionAmenazas.TblEstudioAmenaza(i).idEstudioAmenaza, _
						  conn)

						' Called after the scenario resets and on the same connection, so it
						' commits or rolls back with them.
						controlAmenaza.ActulizarRelacionesDeAmenazaConControlesEnFalso(dsSeleccionAmenazas.TblEstudioAmenaza(i).idEstudioAmenaza, conn)

					End If
					i = i + 1
				Next
				' Reads through conn so the lookup runs within this transaction. Only the first
				' row's study is used, so all rows are taken to belong to one study.
				dsSeleccionAmenazas2 = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(dsSeleccionAmenazas.TblEstudioAmenaza(0).idEstudioAmenaza, conn)
				daoEstudio.ActualizarEstudioTerminado(dsSeleccionAmenazas2.TblEstudioAmenaza(0).idEstudio, False, conn)

				' The matrix step goes back to EnEstudio in the same transaction as the selection
				' changes.
				Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(
					dsSeleccionAmenazas2.TblEstudioAmenaza(0).idEstudio,
					"MetodologiaSistemaGestionDeRiesgos",
					"MatrizEscenariosVsAreasOrganizacionales",
					Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)

				conn.CommitTran()
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Works only on the caller's connection and never commits or rolls back, so all its
		''' changes belong to the caller's transaction. For each scenario linked to the threat, it
		''' resets the PE evaluation fields and then deletes the threat-control relations stored for
		''' that scenario.
		''' </summary>
		Protected Sub ActualizarValoresDeAmenazaEnRelacionesConEscenarios( _
		  ByVal idEstudioAmenaza As Integer, _
		  ByVal db As IDataBase)

			Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario
			Dim daoEstudioAmenaza As IDaoEstudioAmenaza
			Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl
			Dim daoEstudioEscenarioControl As IDaoEstudioEscenarioAmenazaControl
			Dim gestorEstudioControl As GestorEstudioControl

			daoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio( _
			  LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

			daoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio( _
			  LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

			daoEstudioEscenarioControl = LocalizadorAccesoDatos.ObtenerServicio( _
			  LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)

			gestorEstudioControl = GestorEstudioControl.getInstance()

			Dim gestorEstudioGeneral As GestorEstudio
			gestorEstudioGeneral = GestorEstudio.getInstance()

			daoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim dsEstudioAmenaza As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(idEstudioAmenaza, db)
			Dim idEstudio As Integer = dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudio

			' The linked scenarios are read through db, so rows changed earlier in the same
			' transaction are read on that connection.
			Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = _
			  daoEstudioAmenazaEscenario.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenazaConDB(
			  idEstudioAmenaza, db)

			Dim nuevoIdEstudioAmenzaEscenario As Integer

			For Each rowEscenario As _
			  DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow _
			  In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario

				' The scenario relation id keys both the field reset and the relation delete,
				' which run in that order for each scenario.
				nuevoIdEstudioAmenzaEscenario = rowEscenario.idEstudioAmenazaEscenario

				daoEstudioAmenazaEscenario.ActualizarCamposDeEvaluacionPE( _
				  nuevoIdEstudioAmenzaEscenario, db)

				daoEstudioEscenarioControl.EliminarRelacionAmenazaControlEnEscenario( _
				  nuevoIdEstudioAmenzaEscenario, db)

			Next
		End Sub

		''' <summary>
		''' Sets terminado True only when both the frequency and the range after controls are
		''' nonzero. A missing frequency or a missing range gives False, replacing the loaded value.
		''' </summary>
		Public Function ConsultarAmenazasPorIdEstudioQuePasanACuatro(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim dao As IDaoEstudioAmenaza
			dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim dsAmenazas As DsEstudioAmenaza
			Dim totalAmenazas As Integer
			dsAmenazas = dao.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)
			totalAmenazas = dsAmenazas.TblEstudioAmenaza.Count
			Dim contadorAmenazas As Integer = 0
			For Each Row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza.Rows
				Dim idEstudioAmenaza = Row.idEstudioAmenaza
				If (Row.idFrecuenciaDDControles <> 0) Then
					If (Row.idRangoDDControles <> 0) Then
						Row.terminado = True
						contadorAmenazas = contadorAmenazas + 1
					Else
						Row.terminado = False
						contadorAmenazas = contadorAmenazas - 1
					End If
				Else
					Row.terminado = False
				End If
			Next
			Return dsAmenazas
		End Function

		''' <summary>
		''' Records that a threat has no controls, in one transaction. It first removes each listed
		''' control's scenario-level relation, then the threat-control relations using row 0's
		''' idUsuario, and finally sets hayControl to False. With an empty control set, only the
		''' flag is written.
		''' </summary>
		Public Sub GuardarNoHayControl(ByVal idEstudioAmenaza As Integer, ByVal estudioAmenazaControl As DsEstudioAmenazaControl)

			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim gestorEstudioAmenazaControl As GestorEstudioAmenazaControl
			gestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()

			Try
				conn.BeginTran()
				' The Count test guards the read of row 0 below, so an empty set never reaches it.
				If estudioAmenazaControl.TblEstudioAmenazaControl.Count > 0 Then
					For Each Row As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In estudioAmenazaControl.TblEstudioAmenazaControl
						gestorEstudioAmenazaControl.EliminarRelacionEstudioEscenarioAmenazaControl(Row, conn)
					Next
					gestorEstudioAmenazaControl.EliminarRelacionEstudioAmenazaControl(idEstudioAmenaza, _
																					 estudioAmenazaControl.TblEstudioAmenazaControl(0).idUsuario, conn)
				End If
				Dim daoAmenaza As IDaoEstudioAmenaza
				daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
				daoAmenaza.ActualizarHayControl(idEstudioAmenaza, False, conn)
				conn.CommitTran()
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Finds the study of the category and, when actualizarEstado is True, marks the
		''' current-situation step finished before running the report query. The query runs whether
		''' or not the state was touched.
		''' </summary>
		Public Function ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
			Dim daoCategoria As IDaoCategoriaRiesgoEstudio
			daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
			Dim ds As DsEstudioCategoria = daoCategoria.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
			Dim idEstudio As Object = ds.TblEstudioCategoria(0).idEstudio
			Dim conn As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			If actualizarEstado Then
				Try
					Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
					Dim consecutivoMenuSAP As Integer = dp.ObtenerMenu(
				"VerSituacionActual")

					Dim consecutivoUltimoTerminadoSAP As Integer = dp.UltimoEstadoTerminado(idEstudio,
				   "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenuSAP)

					' The state is touched only when the returned consecutive is not greater than
					' the step's menu consecutive.
					If consecutivoUltimoTerminadoSAP <= consecutivoMenuSAP Then
						conn.BeginTran()
						' The step passes through EnEstudio and then Terminado inside one
						' transaction, so both updates commit together.
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																							   "MetodologiaSistemaGestionDeRiesgos",
					   "VerSituacionActual", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
																							   "MetodologiaSistemaGestionDeRiesgos",
					   "VerSituacionActual", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
						conn.CommitTran()
					End If
				Catch ex As Exception
					conn.RollbackTran()
					Throw ex
				Finally
					' The connection is closed inside the flag branch. The final report query
					' takes no connection argument.
					conn.Close()
				End Try
			End If

			Dim daoAmenaza As IDaoEstudioAmenaza
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenaza.ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(idEstudioCategoria)
		End Function

		''' <summary>
		''' Returns the DAO rows unchanged, with no filtering or flags added here.
		''' </summary>
		Public Function ConsultarAmenazasConPEMayorDeUnoPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasConPEMayorDeUnoPorIdEstudio(idEstudio)
		End Function

		''' <summary>
		''' The semaphore cell is identified by an inherent-risk value and a protection value,
		''' passed to the DAO as given.
		''' </summary>
		Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(idEstudioCategoria, valorRiesgoInherente, valorProteccion)
		End Function

		Public Function ConsultarValorProteccionAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenaza.ConsultarValorProteccionAmenazaPorIdEstudioAmenaza(idEstudioAmenaza)
		End Function

		''' <summary>
		''' Narrows the protection value to one threat in one scenario.
		''' </summary>
		Public Function ConsultarValorProteccionEstudioAmenazaEscenario( _
		  ByVal idEstudioAmenaza As Integer, _
		  ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

			Dim daoAmenaza As IDaoEstudioAmenaza
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenaza.ConsultarValorProteccionEnEstudioAmenazaEscenario( _
			  idEstudioAmenaza, idEstudioEscenario)
		End Function

		Public Function CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoEstudioAmenaza As IDaoEstudioAmenaza
			daoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoEstudioAmenaza.CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(idEstudioAmenaza)
		End Function

		''' <summary>
		''' Saves a threat's frequency and range after controls. When a range is given, its
		''' valorFinal must not exceed the total value of the assets this threat affects. For
		''' example, valorFinal 500 against assets worth 400 is rejected, while assets worth 500
		''' pass. The risk is derived before the transaction. The save, the study's unfinished flag
		''' and the reopened step then commit together.
		''' </summary>
		Public Sub GuardarEvaluacionAmenazaDDControles(ByVal estudioAmenaza As DsEstudioAmenaza)
			Dim daoAmenaza As IDaoEstudioAmenaza
			Dim conn As IDataBase
			Dim gestorEstudioAmenazaActivo As GestorEstudioAmenazaActivo
			Dim gestorRangoPerdida As GestorConfiguracion.GestorRangoPerdida

			gestorRangoPerdida = GestorConfiguracion.GestorRangoPerdida.getInstance()
			gestorEstudioAmenazaActivo = GestorEstudioAmenazaActivo.getInstance()
			' The asset total is read from stored data before any check, using the threat id on
			' row 0.
			Dim valorTotalActivosAfectadosPorAmenaza As Decimal = gestorEstudioAmenazaActivo.ConsultarTotalActivosAfectadosPorUnaAmenaza( _
			  estudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza)

			If estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles <> 0 Then
				Dim dsRango As DsRangoPerdida = gestorRangoPerdida.CargarRango( _
				  estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles)
				' The range values are compared as stored, with no scaling applied.
				If (dsRango.TblRangoPerdida(0).valorFinal > valorTotalActivosAfectadosPorAmenaza) Then
					Dim ex As New ExceptionLogicaNegocio
					Dim err As New ErrorLogicaNegocio
					' The message receives the range's valorInicial and valorFinal.
					err.Descripcion = String.Format(My.Resources.DescripcionErrores.SumatoriaActivosMenorARango,
					dsRango.TblRangoPerdida(0).valorInicial, dsRango.TblRangoPerdida(0).valorFinal)
					ex.agregarError(err)
					Throw ex
				End If
			End If

			' Both after-control values are needed to derive a risk. If either is 0,
			' idRiesgoDDControles is stored as 0, and the partial evaluation is still saved.
			If Not estudioAmenaza.TblEstudioAmenaza(0).idFrecuenciaDDControles = 0 And _
			  Not estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles = 0 Then

				' GuardarRiesgoDespuesControles may throw its business exceptions here, before any
				' write.
				Dim idRiesgoDespuesControles As Integer = GuardarRiesgoDespuesControles(estudioAmenaza)
				estudioAmenaza.TblEstudioAmenaza(0).idRiesgoDDControles = idRiesgoDespuesControles
			Else
				estudioAmenaza.TblEstudioAmenaza(0).idRiesgoDDControles = 0
			End If

			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Try
				conn.BeginTran()
				daoAmenaza.GuardarEvaluacionAmenazaDDControles(estudioAmenaza, conn)
				Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
				daoEstudio.ActualizarEstudioTerminado(estudioAmenaza.TblEstudioAmenaza(0).idEstudio, False, conn)
				' The after-controls step goes back to EnEstudio in the same transaction as the
				' saved evaluation.
				Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(
				   estudioAmenaza.TblEstudioAmenaza(0).idEstudio,
				   "MetodologiaSistemaGestionDeRiesgos",
				   "EvaluacionAmenazasDespuesDeControles",
				   Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)

				conn.CommitTran()

			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try

		End Sub

		''' <summary>
		''' Derives the after-controls risk id the same way as the inherent risk, but first rejects
		''' any increase. The after-controls probability value, impact value and matrix risk value
		''' may each equal, but not exceed, the valorProbabilidad, valorImpacto and riesgoInherente
		''' on the caller's row 0. For example, probability 3 before and 4 after fails, while 3 and
		''' 3 passes.
		''' </summary>
		Private Function GuardarRiesgoDespuesControles(ByVal estudioAmenaza As DsEstudioAmenaza) As Integer
			Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza
			Dim daoRangoPerdida As IDaoRangoPerdida
			Dim daoRiesgoInherente As IDaoRiesgoInherente

			daoFrecuenciaAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)
			daoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
			daoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)

			Dim dsFrecuenciaOcurrencia As DsFrecuenciaOcurrencia = daoFrecuenciaAmenaza.ConsultarFrecuenciaAmenazaPoridFrecuencia(estudioAmenaza.TblEstudioAmenaza(0).idFrecuenciaDDControles)
			Dim idProbabilidad As Integer = dsFrecuenciaOcurrencia.TblFrecuenciaOcurrenciaEmpresa(0).idProbabilidad
			Dim valorProbabilidad As Integer = dsFrecuenciaOcurrencia.TblFrecuenciaOcurrenciaEmpresa(0).valorProbabilidad

			Dim dsRangoPerdida As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridRango(estudioAmenaza.TblEstudioAmenaza(0).idRangoDDControles)
			Dim idImpacto As Integer = dsRangoPerdida.TblRangoPerdida(0).idImpacto
			Dim valorImpacto As Integer = dsRangoPerdida.TblRangoPerdida(0).valorImpacto

			' The checks run probability, then impact, then risk, so only the first violated rule
			' is reported.
			If valorProbabilidad > estudioAmenaza.TblEstudioAmenaza(0).valorProbabilidad Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.FrecuenciaDDControlesNoPuedSermayorFrecuenciaADControles)
				ex.agregarError(err)
				Throw ex
			End If

			If valorImpacto > estudioAmenaza.TblEstudioAmenaza(0).valorImpacto Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.RangoDDControlesNoPuedSermayorRangoADControles)
				ex.agregarError(err)
				Throw ex
			End If

			' The matrix is consulted only after both component checks pass. Its
			' valorRiesgoInherente is used for the comparison, while its idRiesgo is what the
			' method returns.
			Dim dsRiesgoInherente As DsRiesgoInherente = daoRiesgoInherente.ObtenerRiesgoInherentePorIdProbabilidadAndIdImpacto(idProbabilidad, idImpacto)

			If dsRiesgoInherente.TblRiesgoInherente(0).valorRiesgoInherente > estudioAmenaza.TblEstudioAmenaza(0).riesgoInherente Then
				Dim ex As New ExceptionLogicaNegocio
				Dim err As New ErrorLogicaNegocio
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.RiesgoDDControlesNoPuedSermayorRI)
				ex.agregarError(err)
				Throw ex
			End If

			Return dsRiesgoInherente.TblRiesgoInherente(0).idRiesgo
		End Function

		''' <summary>
		''' Returns the DAO's before-and-after comparison for the study as loaded.
		''' </summary>
		Public Function ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(idEstudio)
		End Function
		Public Function ConsultarComparacionRiesgoAntesYDespuesControles(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarComparacionRiesgoAntesYDespuesControles(idEstudio)
		End Function
		''' <summary>
		''' Gives the DAO a connection from the locator. No transaction is opened here.
		''' </summary>
		Public Function ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza
			Dim conn As IDataBase

			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			Return daoAmenaza.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(idEstudioAmenaza, conn)
		End Function
		Public Function ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza

			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenaza.ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(idEstudioAmenaza)
		End Function
		''' <summary>
		''' Saves through the DAO directly, with no connection or transaction managed at this level.
		''' </summary>
		Public Sub GuardarDatosAnalisisCostoBeneficioDeAmenaza(ByVal datosAnalisis As DsEstudioAmenaza)

			Dim daoAmenaza As IDaoEstudioAmenaza
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			daoAmenaza.GuardarDatosAnalisisCostoBeneficioDeAmenaza(datosAnalisis)
		End Sub
		''' <summary>
		''' Recomputes each threat's risk reduction as inherent risk minus risk after controls and
		''' writes all of them in one transaction. It then reads again, so the returned rows carry
		''' the stored values. Inherent 4 and after 2 store 2. Nothing bounds the result, so after 5
		''' against inherent 3 stores -2.
		''' </summary>
		Public Function ConsultarAmenazasParaRealizarAnalisiCostoEfectividad(ByVal idEstudio As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim dsAmenaza As DsEstudioAmenaza
			Dim conn As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

			' The first read happens before BeginTran and supplies the levels used for the
			' subtraction.
			dsAmenaza = daoAmenaza.ConsultarAmenazasParaRealizarAnalisisCostoEfectividad(idEstudio, conn)

			Try
				conn.BeginTran()
				For Each rowAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenaza.TblEstudioAmenaza
					Dim idEstudioAmenaza As Integer
					Dim reduccion As Integer
					Dim nivelInicial As Integer
					Dim nivelFinal As Integer

					idEstudioAmenaza = rowAmenaza.idEstudioAmenaza
					nivelInicial = rowAmenaza.riesgoInherente
					nivelFinal = rowAmenaza.riesgoDespuesControles
					reduccion = nivelInicial - nivelFinal
					' Every update shares conn, so either all reductions are stored or none are.
					daoAmenaza.ActualizarReduccionAmenaza(idEstudioAmenaza, reduccion, conn)
				Next
				conn.CommitTran()
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
			Return daoAmenaza.ConsultarAmenazasParaRealizarAnalisisCostoEfectividad(idEstudio, conn)
		End Function
		''' <summary>
		''' Area, office, category and scenario monitoring views each call their own DAO query and
		''' return its rows unchanged.
		''' </summary>
		Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarSAPEMonitoreoAmenazasAgrupadoPorArea(idEstudioArea)
		End Function
		Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarSAPEMonitoreoAmenazasAgrupadoPorOficina(idEstudioOficina)
		End Function
		Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarSAPEMonitoreoAmenazasAgrupadoPorCategoriaRiesgo(idEstudioCategoria)
		End Function

		Public Function ConsultarSAPEMonitoreoDeAmenazasAgrupadoPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarSAPEMonitoreoAmenazasAgrupadoPorEscenario(idEstudioEscenario)
		End Function

		''' <summary>
		''' The cell is identified by the inherent-risk value and the protection value; the area,
		''' category, office and scenario variants below differ only in the grouping id.
		''' </summary>
		Public Function ConsultarAmenazasPorAreaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioArea As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasDeAreaPorCeldaSemaforoSAPEMonitoreo(idEstudioArea, valorRiesgoInherente, valorProteccion)
		End Function
		Public Function ConsultarAmenazasPorCategoriaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPEMonitoreo(idEstudioCategoria, valorRiesgoInherente, valorProteccion)
		End Function
		Public Function ConsultarAmenazasPorOficinaParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioOficina As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasDeOficinaPorCeldaSemaforoSAPEMonitoreo(idEstudioOficina, valorRiesgoInherente, valorProteccion)
		End Function
		Public Function ConsultarAmenazasPorEscenarioParaCeldaSemaforoSAPEMonitoreo(ByVal idEstudioEscenario As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenazas.ConsultarAmenazasDeEscenarioPorCeldaSemaforoSAPEMonitoreo(idEstudioEscenario, valorRiesgoInherente, valorProteccion)
		End Function

		''' <summary>
		''' Turns an area's monitoring average into a protection description. The company comes from
		''' the area, and the average is rounded to an integer protection level. That level is
		''' looked up for the company. The result is a new dataset whose single row has only
		''' descripcionRR set.
		''' </summary>
		Public Function ConsultarPromedioMonitoreoPEPorArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			Dim daoArea As IDaoEstudioArea
			Dim daoProtRR As IDaoProteccionExistenteRiesgoResidual
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			daoProtRR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
			Dim dsProteccion As DsEstudioAmenaza = New DsEstudioAmenaza
			Dim dsArea As DsEstudioArea = daoArea.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
			Dim idEmpresa As Integer = dsArea.TblEstudioArea(0).idEmpresa
			Dim dsEstudioAmenaza As DsEstudioAmenaza = daoAmenazas.ConsultarPromedioPEMonitoreoPorArea(idEstudioArea)
			' Convert.ToInt32 rounds to the nearest integer, with ties going to the even one, so
			' 2.5 gives 2, 3.5 gives 4 and 2.6 gives 3.
			Dim proteccionExistente As Integer = Convert.ToInt32(dsEstudioAmenaza.TblEstudioAmenaza(0).promedioGeneralEnMonitoreo)
			' The rounded average is the key of the protection row, and the first matching row's
			' description is used.
			Dim dsDatoProtRR As DsProteccionRiesgo = daoProtRR.ConsultarDatosDeProteccion(idEmpresa, proteccionExistente)
			Dim descripcionProt As String = dsDatoProtRR.TblProtExistenteRiesgoResidual(0).descripcionRR
			' The row is added before its field is set so that index 0 exists.
			dsProteccion.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsProteccion.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
			dsProteccion.TblEstudioAmenaza(0).descripcionRR = descripcionProt
			Return dsProteccion
		End Function

		''' <summary>
		''' Same steps as the area variant, with the company taken from the office lookup.
		''' </summary>
		Public Function ConsultarPromedioMonitoreoPEPorOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			Dim daoArea As IDaoEstudioArea
			Dim daoProtRR As IDaoProteccionExistenteRiesgoResidual
			Dim daoOficina As IDaoEstudioOficina
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
			daoProtRR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
			daoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)

			Dim dsProteccion As DsEstudioAmenaza = New DsEstudioAmenaza
			Dim dsOficina As DsEstudioOficina = daoOficina.ConsultarNombresAreaYOficina(idEstudioOficina)
			Dim idEmpresa As Integer = dsOficina.TblEstudioOficina(0).idEmpresa
			Dim dsEstudioAmenaza As DsEstudioAmenaza = daoAmenazas.ConsultarPromedioPEMonitoreoPorOficina(idEstudioOficina)
			Dim proteccionExistente As Integer = Convert.ToInt32(dsEstudioAmenaza.TblEstudioAmenaza(0).promedioGeneralEnMonitoreo)
			Dim dsDatoProtRR As DsProteccionRiesgo = daoProtRR.ConsultarDatosDeProteccion(idEmpresa, proteccionExistente)
			Dim descripcionProt As String = dsDatoProtRR.TblProtExistenteRiesgoResidual(0).descripcionRR
			dsProteccion.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsProteccion.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
			dsProteccion.TblEstudioAmenaza(0).descripcionRR = descripcionProt
			Return dsProteccion
		End Function

		''' <summary>
		''' Same steps as the area variant, with the company taken from the study category.
		''' </summary>
		Public Function ConsultarPromedioMonitoreoPEPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			Dim daoCategoria As IDaoCategoriaRiesgoEstudio
			Dim daoProtRR As IDaoProteccionExistenteRiesgoResidual
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
			daoProtRR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
			Dim dsProteccion As DsEstudioAmenaza = New DsEstudioAmenaza
			Dim dsCategoria As DsEstudioCategoria = daoCategoria.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
			Dim idEmpresa As Integer = dsCategoria.TblEstudioCategoria(0).idEmpresa
			Dim dsEstudioAmenaza As DsEstudioAmenaza = daoAmenazas.ConsultarPromedioPEMonitoreoPorCategoriaRiesgo(idEstudioCategoria)
			Dim proteccionExistente As Integer = Convert.ToInt32(dsEstudioAmenaza.TblEstudioAmenaza(0).promedioGeneralEnMonitoreo)
			Dim dsDatoProtRR As DsProteccionRiesgo = daoProtRR.ConsultarDatosDeProteccion(idEmpresa, proteccionExistente)
			Dim descripcionProt As String = dsDatoProtRR.TblProtExistenteRiesgoResidual(0).descripcionRR
			dsProteccion.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsProteccion.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
			dsProteccion.TblEstudioAmenaza(0).descripcionRR = descripcionProt
			Return dsProteccion
		End Function
		''' <summary>
		''' Same steps as the area variant, with the company taken from the study scenario.
		''' </summary>
		Public Function ConsultarPromedioMonitoreoPEPorEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			Dim daoEscenario As IDaoEstudioEscenario
			Dim daoProtRR As IDaoProteccionExistenteRiesgoResidual
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
			daoProtRR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
			Dim dsProteccion As DsEstudioAmenaza = New DsEstudioAmenaza
			Dim dsEscenario As DsEstudioEscenario = daoEscenario.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
			Dim idEmpresa As Integer = dsEscenario.TblEstudioEscenario(0).idEmpresa
			Dim dsEstudioAmenaza As DsEstudioAmenaza = daoAmenazas.ConsultarPromedioPEMonitoreoPorEscenario(idEstudioEscenario)
			Dim proteccionExistente As Integer = Convert.ToInt32(dsEstudioAmenaza.TblEstudioAmenaza(0).promedioGeneralEnMonitoreo)
			Dim dsDatoProtRR As DsProteccionRiesgo = daoProtRR.ConsultarDatosDeProteccion(idEmpresa, proteccionExistente)
			Dim descripcionProt As String = dsDatoProtRR.TblProtExistenteRiesgoResidual(0).descripcionRR
			dsProteccion.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsProteccion.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
			dsProteccion.TblEstudioAmenaza(0).descripcionRR = descripcionProt
			Return dsProteccion
		End Function


		Public Function ConsultarAmenazasDeMonitoreoConPEMayorDeUno(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarAmenazasDeMonitoreoConPEMayorDeUnoPorIdEstudio(idEmpresa, idEstudio, idMonitoreo)
		End Function
		''' <summary>
		''' Passes all five ids to the DAO to read one threat's protection value in one scenario of
		''' a monitoring.
		''' </summary>
		Public Function ConsultarValorProteccionAmenazaEnMonitoreo( _
		  ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, _
		  ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenaza

			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenazas.ConsultarValorProteccionAmenazaEnMonitoreo( _
			  idEmpresa, idEstudio, idMonitoreo, idEstudioAmenaza, idEstudioEscenario)

		End Function

		''' <summary>
		''' Returns only the number of rows the DAO query yields; an empty result gives 0.
		''' </summary>
		Public Function ConsultarNumeroAmenazasPorRangoYNivel(ByVal idEstudio As Integer, ByVal idRango As Integer, ByVal idNivel As Integer) As Integer
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim dsAmenazas As DsEstudioAmenaza
			dsAmenazas = daoAmenazas.ConsultarNumeroAmenazasPorRangoYNivel(idEstudio, idRango, idNivel)
			Return dsAmenazas.TblEstudioAmenaza.Count
		End Function

		''' <summary>
		''' Labels each threat of an improvement plan as finished when any of its impacted factors
		''' has a nonzero company impact, and as in study otherwise. With actualizarEstado True, the
		''' impact-definition step becomes Terminado when every row is counted as finished and
		''' EnEstudio otherwise.
		''' </summary>
		Public Function ConsultarAmenazasQueRequierenDefinicionImpacto(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			Dim dsAmenazas As DsEstudioAmenaza
			Dim daoFactorImpacto As IDaoFactorImpactadoEstudioAmenaza
			Dim dsFactorImpacto As DsFactorImpactadoEstudioAmenaza
			Dim idEstudioAmenaza As Integer
			Dim idEmpresa As Integer
			Dim idMonitoreo As Integer
			Dim conn As IDataBase
			Dim tenerImpactoEmpresa As Boolean
			Dim totalAmenazas As Integer = 0

			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			daoFactorImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFactorImpactadoEstudioAmenaza)

			dsAmenazas = daoAmenazas.ConsultarAmenazasQueRequierenDefinicionImpacto(idPlanMejoramientoGeneral)
			' totalAmenazas advances with the loop, so it indexes the same row the For Each
			' currently holds.
			For Each Row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
				idEstudioAmenaza = Row.idEstudioAmenaza
				idEmpresa = Row.idEmpresa
				idMonitoreo = Row.idMonitoreo
				tenerImpactoEmpresa = False
				dsFactorImpacto = daoFactorImpacto.ConsultarAspectosImpactadosPorIdEstudioAmenaza(idEstudioAmenaza, idEmpresa, idMonitoreo)
				' The first factor with a nonzero idImpactoEmpresa settles the threat, and the
				' remaining factors are skipped.
				For Each RowFactor As DsFactorImpactadoEstudioAmenaza.TblFactorImpactadoEstudioAmenazaRow In dsFactorImpacto.TblFactorImpactadoEstudioAmenaza
					If (RowFactor.idImpactoEmpresa <> 0) Then
						tenerImpactoEmpresa = True
						Exit For
					End If
				Next
				If tenerImpactoEmpresa = True Then
					dsAmenazas.TblEstudioAmenaza(totalAmenazas).Estado = My.Resources.DescripcionErrores.lblTerminado
				Else
					dsAmenazas.TblEstudioAmenaza(totalAmenazas).Estado = My.Resources.DescripcionErrores.lblEnEstudio
				End If
				totalAmenazas = totalAmenazas + 1
			Next

			Dim totalAmenazasTerminadas As Integer = 0

			' Counts the rows whose Estado equals the literal text "Terminado".
			For Each Row As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
				If Row.Estado = "Terminado" Then
					totalAmenazasTerminadas = totalAmenazasTerminadas + 1
				Else
					totalAmenazasTerminadas = totalAmenazasTerminadas
				End If
			Next

			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			If actualizarEstado Then
				Try
					Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
					Dim consecutivoMenuDI As Integer = dp.ObtenerMenu(
						"DefinirImpactoAmenaza")

					Dim consecutivoUltimoTerminadoDI As Integer = dp.UltimoEstadoTerminado(idEstudio,
					   "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenuDI)

					' The state is touched only when the returned consecutive is not greater than
					' the step's menu consecutive.
					If consecutivoUltimoTerminadoDI <= consecutivoMenuDI Then
						conn.BeginTran()
						' Equal counts set Terminado. With no threats both counts are 0, so the
						' step also becomes Terminado. Three threats with two finished leave it
						' EnEstudio.
						If totalAmenazasTerminadas = dsAmenazas.TblEstudioAmenaza.Count Then
							Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
								"MetodologiaSistemaGestionDeRiesgos", "DefinirImpactoAmenaza", _
								Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
						Else
							Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
								"MetodologiaSistemaGestionDeRiesgos", "DefinirImpactoAmenaza", _
								Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
						End If
						conn.CommitTran()
					End If
				Catch ex As Exception
					conn.RollbackTran()
					Throw ex
				Finally
					conn.Close()
				End Try
			End If
			Return dsAmenazas
		End Function
		''' <summary>
		''' Returns the threats without controls. When actualizarEstado is True and the consecutive
		''' test passes, the step moves to EnEstudio and then to Terminado in one transaction, so
		''' the call itself completes the step.
		''' </summary>
		Public Function ConsultarAmenazasSinControles(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
			Dim daoAmenazas As IDaoEstudioAmenaza
			daoAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim dsAmenazas As DsEstudioAmenaza
			dsAmenazas = daoAmenazas.ConsultarAmenazasSinControles(idEstudio, idPlanMejoramientoGeneral)

			If actualizarEstado Then
				Dim conn As IDataBase
				conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
				Try
					Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
					Dim consecutivoMenuASC As Integer = dp.ObtenerMenu(
						"AmenazasSinControles")

					Dim consecutivoUltimoTerminadoASC As Integer = dp.UltimoEstadoTerminado(idEstudio,
					   "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenuASC)

					If consecutivoUltimoTerminadoASC <= consecutivoMenuASC Then
						conn.BeginTran()
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
						  "MetodologiaSistemaGestionDeRiesgos", "AmenazasSinControles", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio,
						  "MetodologiaSistemaGestionDeRiesgos", "AmenazasSinControles", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
						conn.CommitTran()
					End If
				Catch ex As Exception
					conn.RollbackTran()
					Throw ex
				Finally
					conn.Close()
				End Try
			End If

			Return dsAmenazas
		End Function

		''' <summary>
		''' Marks the documentation step Terminado in its own transaction, under the same
		''' consecutive test used elsewhere. No threat data is checked.
		''' </summary>
		Public Sub FijarEstadoTerminadoDocumentacionAmenazas(ByVal idEstudio As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso

				Dim consecutivoMenuDA As Integer = dp.ObtenerMenu("DocumentacionAmenazas")
				Dim consecutivoUltimoTerminadoDA As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenuDA)
				If consecutivoUltimoTerminadoDA <= consecutivoMenuDA Then
					conn.BeginTran()
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DocumentacionAmenazas", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					conn.CommitTran()
				End If
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Same pattern, applied to the ValorarPEyRRPorDependencia step.
		''' </summary>
		Public Sub ActualizarEstadoParaPEYRRPorArea(ByVal idEstudio As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso

				Dim consecutivoMenu As Integer = dp.ObtenerMenu("ValorarPEyRRPorDependencia")
				Dim consecutivoUltimoTerminado As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenu)
				If consecutivoUltimoTerminado <= consecutivoMenu Then
					conn.BeginTran()
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorDependencia", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					conn.CommitTran()
				End If
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Same pattern, applied to the ValorarPEyRRPorRiesgo step.
		''' </summary>
		Public Sub ActualizarEstadoParaPEYRRPorCategoria(ByVal idEstudio As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso

				Dim consecutivoMenu As Integer = dp.ObtenerMenu("ValorarPEyRRPorRiesgo")
				Dim consecutivoUltimoTerminado As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenu)
				If consecutivoUltimoTerminado <= consecutivoMenu Then
					conn.BeginTran()
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorRiesgo", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					conn.CommitTran()
				End If
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub
		''' <summary>
		''' Same pattern, applied to the ValorarPEyRRPorEscenario step.
		''' </summary>
		Public Sub ActualizarEstadoParaPEYRRPorEscenario(ByVal idEstudio As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
				Dim consecutivoMenu As Integer = dp.ObtenerMenu("ValorarPEyRRPorEscenario")
				Dim consecutivoUltimoTerminado As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenu)
				If consecutivoUltimoTerminado <= consecutivoMenu Then
					conn.BeginTran()
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorEscenario", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					conn.CommitTran()
				End If
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub
		''' <summary>
		''' Same pattern, applied to the ValorarPEyRRPorOficinas step.
		''' </summary>
		Public Sub ActualizarEstadoParaPEYRRPorOficina(ByVal idEstudio As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
				Dim consecutivoMenu As Integer = dp.ObtenerMenu("ValorarPEyRRPorOficinas")
				Dim consecutivoUltimoTerminado As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenu)
				If consecutivoUltimoTerminado <= consecutivoMenu Then
					conn.BeginTran()
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorOficinas", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					conn.CommitTran()
				End If
			Catch ex As Exception
				conn.RollbackTran()
				Throw ex
			Finally
				conn.Close()
			End Try
		End Sub

		''' <summary>
		''' Sets the after-controls evaluation step from a code. The value 2 sets EnEstudio with no
		''' consecutive test, 3 sets Terminado only when the consecutive test passes, and any other
		''' value changes nothing. No transaction is opened; conn is passed to the state processor
		''' as obtained.
		''' </summary>
		Public Sub ActualizarEstadoEvaluarAmenazasDDControles(ByVal idEstudio As Integer, ByVal estado As Integer)
			Dim conn As IDataBase
			conn = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			If estado = 2 Then
				Try
					Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluacionAmenazasDespuesDeControles", Core.MaquinaDeEstados.EstadoPosible.EnEstudio, conn)
				Catch ex As Exception
					Throw ex
				Finally
					conn.Close()
				End Try
			ElseIf estado = 3 Then
				Try
					Dim dp As New Core.MaquinaDeEstados.Dao.DaoProceso
					Dim consecutivoMenu As Integer = dp.ObtenerMenu("EvaluacionAmenazasDespuesDeControles")
					Dim consecutivoUltimoTerminado As Integer = dp.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Terminado, consecutivoMenu)
					If consecutivoUltimoTerminado <= consecutivoMenu Then
						Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EvaluacionAmenazasDespuesDeControles", Core.MaquinaDeEstados.EstadoPosible.Terminado, conn)
					End If
				Catch ex As Exception
					Throw ex
				Finally
					conn.Close()
				End Try
			End If
		End Sub
		''' <summary>
		''' Returns the DAO result for the threat as loaded.
		''' </summary>
		Public Function ConsultarSiAmenazaTieneControl(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza
			daoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Return daoAmenaza.ConsultarSiAmenazaTieneControl(idEstudioAmenaza)
		End Function
		''' <summary>
		''' Marks a threat as finished based on the total cost of its selected controls. The first
		''' control without a cost total marks it unfinished. A threat with no selected controls
		''' keeps the value it was loaded with.
		''' </summary>
		Public Function ConsultarAmenazasParaAnalisisCostoBeneficio(ByVal idEstudio As Integer) As DsEstudioAmenaza

			Dim daoAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
			Dim daoAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
			Dim dsAmenaza As DsEstudioAmenaza
			Dim dsControl As DsEstudioAmenazaControl
			Dim gestorEstudioAmenazaControl As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()

			dsAmenaza = daoAmenaza.ConsultarAmenazasParaAnalisisCostoBeneficio(idEstudio)
			Dim idEstudioAmenaza As Integer
			Dim dsCostoControl As DsEstudioAmenazaControl
			Dim idEstudioAmenazaControl As Integer
			For Each rowEstudioAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenaza.TblEstudioAmenaza
				idEstudioAmenaza = rowEstudioAmenaza.idEstudioAmenaza
				' One control query runs per threat, plus one cost query per selected control.
				dsControl = gestorEstudioAmenazaControl.ConsultarControlesSeleccionadosPorIdEstudioAmenaza(idEstudioAmenaza)
				For Each rowControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In dsControl.TblEstudioAmenazaControl
					idEstudioAmenazaControl = rowControl.idEstudioAmenazaControl
					dsCostoControl = daoAmenazaControl.ConsultarCostoTotalDeControl(idEstudioAmenazaControl)
					' Controls costed 100, null and 50 leave the threat unfinished at the second
					' control and skip the third. Three costed controls set it finished.
					If Not (dsCostoControl.TblEstudioAmenazaControl(0).IscostoTotControlNull) Then
						rowEstudioAmenaza.terminado = True
					Else
						rowEstudioAmenaza.terminado = False
						Exit For
					End If
				Next
			Next
			Return dsAmenaza
		End Function

		''' <summary>
		''' Returns the DAO's control costs and asset values for the threat unchanged.
		''' </summary>
		Public Function ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza
			Dim daoAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

			Return daoAmenaza.ConsultarCostoControlesAndValorActivosPorAmenaza(idEstudioAmenaza)
		End Function

#End Region


	End Class

End Namespace
