' Shows the stages of a risk-valuation methodology for one study and enables each stage's control
' only when the stage before it is finished. On every load, InicializarVariables takes the company
' and study ids from the query string on the first request and keeps them in labels, and
' CargarEstados then reads every stage state in one database transaction. Before that, if the
' overall methodology instance has not been started, it is created as in progress. The two id
' fields are shared by the loading code, the state lookups and the back-button redirect.
Imports System.Collections.Generic

Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.Siga
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Siga

Public Class ValorarRiesgosPotenciales
   Inherits BasePage

   ''' <summary>
   ''' Both ids start at 0 on every request and stay 0 if neither the query string nor the labels
   ''' supply a value.
   ''' </summary>
   Dim idEmpresa, idEstudio As Integer


   ''' <summary>
   ''' InicializarVariables must run first, because CargarEstados reads idEstudio and idEmpresa.
   ''' </summary>
   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      InicializarVariables()
      CargarEstados()
   End Sub

   Private Sub InicializarVariables()

      ' The query string is read only on the first request; postbacks get the ids from the labels
      ' below.
      If Not IsPostBack Then

         If Not IsNothing(Request.Item("IdEmpresa")) Then
            ' A non-numeric value makes CType throw InvalidCastException, so the page fails to
            ' load.
            idEmpresa = CType(Request.Item("IdEmpresa"), Integer)
         End If

         If Not IsNothing(Request.Item("IdEstudio")) Then
            idEstudio = CType(Request.Item("IdEstudio"), Integer)
            ' The study and company names are looked up only when a study id is present.
            obtenerNombreEmpresaAndEstudio(idEstudio)
         End If

         ' The labels keep the raw query text across postbacks through view state; a missing
         ' parameter leaves the label text empty.
         lblIdEstudio.Text = Request.Item("IdEstudio")
         lblIdEmpresa.Text = Request.Item("IdEmpresa")
      End If

      ' This runs on every request, so on a postback the fields are rebuilt from the label text,
      ' for example "42" becomes 42.
      If lblIdEmpresa.Text <> "" Then
         idEmpresa = CType(lblIdEmpresa.Text, Integer)
      End If

      If lblIdEstudio.Text <> "" Then
         idEstudio = CType(lblIdEstudio.Text, Integer)
      End If

   End Sub

   Private Sub CargarEstados()

      ' One connection serves every state lookup and the possible instance creation, so they can
      ' share one transaction.
      Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

      Try

         dataBase.BeginTran()

         Dim estadoEtapasMetodologia = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", dataBase)
         ' Si no existe la instancia la crea
         If estadoEtapasMetodologia = EstadoPosible.NoIniciado Then
            ' Only the first visit moves the state from NoIniciado to InProgress; later loads find
            ' InProgress and skip this.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", EstadoPosible.InProgress, dataBase)
         End If

         Dim estadoAsignarAmenzasARiesgos As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoClasesDeRiesgosAplicables As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoDocumentacionAmenazas As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoIdentifcarRiesgosCriticos As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoPerfilRiesgoInherente As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoPriorizarClasesRiesgo As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoReportesRiesgoInherente As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible
         Dim estadoSeleccionarAlternativaTratamientoAmenaza As Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible

         ' The integer ids become strings when added here, for example idEstudio 7 becomes "7",
         ' and the same dictionary is passed to every stage control.
         Dim parametros = New Dictionary(Of String, String)

         parametros.Add("IdEmpresa", idEmpresa)
         parametros.Add("IdEstudio", idEstudio)

         estadoClasesDeRiesgosAplicables = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionRiesgosAplicables", dataBase)
         ' The first stage is never disabled, because no earlier stage gates it.
         bapClasesDeRiesgosAplicables.FijarEstado("SeleccionRiesgosAplicables", estadoClasesDeRiesgosAplicables, parametros)

         estadoPriorizarClasesRiesgo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PriorizarClasesRiesgo", dataBase)
         bapPriorizarClasesRiesgo.FijarEstado("PriorizarClasesRiesgo", estadoPriorizarClasesRiesgo, parametros)

         'En caso de ser diferente a finalizada
         If estadoClasesDeRiesgosAplicables <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            ' Each stage is disabled unless the stage it depends on is Finalizada; here, and again
            ' for critical risks, the gate is the applicable-risk-classes stage.
            bapPriorizarClasesRiesgo.Habilitar(False)
         End If

         estadoIdentifcarRiesgosCriticos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionarRiesgosCriticos", dataBase)
         bapIdentificarRiesgosCriticos.FijarEstado("SeleccionarRiesgosCriticos", estadoIdentifcarRiesgosCriticos, parametros)

         ' En caso de ser diferente a finalizada
         If estadoClasesDeRiesgosAplicables <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            bapIdentificarRiesgosCriticos.Habilitar(False)
         End If

         estadoAsignarAmenzasARiesgos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AsignarAmenzasARiesgos", dataBase)
         bapAsignarAmenzasARiesgos.FijarEstado("AsignarAmenzasARiesgos", estadoAsignarAmenzasARiesgos, parametros)

         'En caso de ser diferente a finalizada
         If estadoIdentifcarRiesgosCriticos <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            ' Assigning threats depends only on the critical-risks stage, not on prioritising. If
            ' critical risks are finished while prioritising is still in progress, this stage
            ' stays enabled.
            bapAsignarAmenzasARiesgos.Habilitar(False)
         End If

         estadoDocumentacionAmenazas = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DocumentacionAmenazas", dataBase)
         bapDocumentacionAmenazas.FijarEstado("DocumentacionAmenazas", estadoDocumentacionAmenazas, parametros)
         'En caso de ser diferente a finalizada
         If estadoAsignarAmenzasARiesgos <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            bapDocumentacionAmenazas.Habilitar(False)
         End If

         estadoReportesRiesgoInherente = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", dataBase)
         bapReportesRiesgoInherente.FijarEstado("ReportesRiesgoInherente", estadoReportesRiesgoInherente, parametros)
         'En caso de ser diferente a finalizada
         If estadoDocumentacionAmenazas <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            bapReportesRiesgoInherente.Habilitar(False)
         End If

         estadoPerfilRiesgoInherente = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PerfilRiesgoInherente", dataBase)
         bapPerfilRiesgoInherente.FijarEstado("PerfilRiesgoInherente", estadoPerfilRiesgoInherente, parametros)
         'En caso de ser diferente a finalizada
         If estadoReportesRiesgoInherente <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            bapPerfilRiesgoInherente.Habilitar(False)
         End If

         estadoSeleccionarAlternativaTratamientoAmenaza = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionAlternativaTratamientoAmenaza", dataBase)
         bapSeleccionarAlternativaTratamientoAmenaza.FijarEstado("SeleccionAlternativaTratamientoAmenaza", estadoSeleccionarAlternativaTratamientoAmenaza, parametros)

         'En caso de ser diferente a finalizada
         If estadoPerfilRiesgoInherente <> Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Finalizada Then
            bapSeleccionarAlternativaTratamientoAmenaza.Habilitar(False)
         End If

         ' The commit keeps the instance creation made above; the state reads alone change
         ' nothing.
         dataBase.CommitTran()

      Catch ex As Exception
         ' Any failure undoes a possible instance creation before the error is raised again.
         dataBase.RollbackTran()
         Throw ex
      Finally
         ' The connection is closed whether the commit or the rollback ran.
         dataBase.Close()
      End Try
   End Sub

   ''' <summary>
   ''' The names come from the first row of the loaded study; if no row is returned, Item(0) throws.
   ''' </summary>
   Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
      Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio
      Dim servicioSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
      dsEstudio = servicioSistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)

      lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
      lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
   End Sub

   Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
      ' The fields, rebuilt from the labels on this postback, carry the same ids back to the
      ' parent page, or 0 if they were never set.
      Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
   End Sub
End Class
