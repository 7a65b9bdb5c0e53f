' Business-layer singleton for links between studies and controls: each method resolves its DAOs
' through LocalizadorAccesoDatos and delegates reads and writes to them. Methods that take an
' IDataBase run on the caller's connection. GuardarFactorCostoControl gets its own database
' service, brackets the row saves in a transaction and always closes it.
' ConsultarFactoresDeCostoDeControlesPorEstudio recomputes a costed factor for every control of a
' study, writes each one back, and then returns a report query.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorSGR
    Public Class GestorEstudioControl
        ''' <summary>
        ''' Shared single instance, created lazily by the first getInstance call and reused
        ''' afterwards.
        ''' </summary>
        Private Shared instance As GestorEstudioControl = Nothing

        ''' <summary>
        ''' Private so callers can only obtain the object through getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorEstudioControl
            If IsNothing(instance) Then
                instance = New GestorEstudioControl()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Looks up the link for the study/control pair on the caller's db; when none exists it
        ''' inserts one and returns whatever GuardarRelacionEstudioControl yields, otherwise it
        ''' returns the existing link's idEstudioControl, so repeated calls for the same pair reuse
        ''' the existing link instead of adding another.
        ''' </summary>
        Public Function GuardarEstudioControl(ByVal idEstudio As Integer, ByVal idControl As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) As Integer
            Dim daoEstudioControl As IDaoEstudioControl
            Dim dsEstudioControlCon As New DsEstudioControl
            Dim dsEstudioControlTemp As DsEstudioControl
            daoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            dsEstudioControlTemp = daoEstudioControl.ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb(idEstudio, idControl, db)

            If dsEstudioControlTemp.TblEstudioControl.Count = 0 Then
                ' The row is added to a freshly created dataset, so index 0 is always this new
                ' row.
                dsEstudioControlCon.TblEstudioControl.AddTblEstudioControlRow(dsEstudioControlCon.TblEstudioControl.NewTblEstudioControlRow)
                dsEstudioControlCon.TblEstudioControl(0).idEstudio = idEstudio
                dsEstudioControlCon.TblEstudioControl(0).idControl = idControl
                dsEstudioControlCon.TblEstudioControl(0).idUsuario = idUsuario
                Return daoEstudioControl.GuardarRelacionEstudioControl(dsEstudioControlCon.TblEstudioControl(0), db)
            End If

            ' Only reached when the lookup returned rows; the first one is taken and idUsuario is
            ' ignored in this path.
            Return dsEstudioControlTemp.TblEstudioControl(0).idEstudioControl


        End Function

        ''' <summary>
        ''' Runs on the caller's db, so it sees the same connection state as the caller.
        ''' </summary>
        Public Function ObtenerControlesAsociadosAIdEstudioAmenazaEscenario(ByVal idEstudioAmenazaEscenario As Integer, ByVal db As IDataBase) As DsEstudioEscenarioAmenazaControl
            Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
            Return daoEstudioEscenarioAmenazaControl.ConsultarEstudioEscenarioAmenazaControlPoridEstudioAmenazaEscenario(idEstudioAmenazaEscenario, db)
        End Function

        ''' <summary>
        ''' No db is passed; the DAO handles its own connection for this and the following query
        ''' methods.
        ''' </summary>
        Public Function ConsultarExistenciaFactorCosto(ByVal idEstudio As Integer) As DsEstudioControl
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Return daoEstudioControl.ConsultarExistenciaFactorCosto(idEstudio)
        End Function

        Public Function ConsultarIdentificadoresDeEstudioAndControl(ByVal idEstudioControl As Integer) As DsEstudioControl
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Return daoEstudioControl.ConsultarEstudioControlPorIdEstudioControl(idEstudioControl)
        End Function

        Public Function ConsultarControlesAndFactorDeCostoPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Return daoEstudioControl.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)
        End Function

        ''' <summary>
        ''' Begins a transaction on a database service from the locator before saving the rows; any
        ''' exception rolls that transaction back and is rethrown, and the connection is closed in
        ''' every case.
        ''' </summary>
        Public Sub GuardarFactorCostoControl(ByVal dsFactorCosto As DsEstudioControl)
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Dim cont As Integer = 0
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                ' The loop variable is not used; rows are fetched by the counter cont, which
                ' advances in the same order, so each row is saved exactly once.
                For Each factor As DsEstudioControl.TblEstudioControlRow In dsFactorCosto.TblEstudioControl()
                    daoEstudioControl.GuardarFactorCostoControl(dsFactorCosto.TblEstudioControl(cont))
                    cont += 1
                Next
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        Public Function ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsEstudioAmenaza
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Return daoEstudioControl.ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)
        End Function

        ''' <summary>
        ''' For each control of the study, sums factorRedControl over the threats linked to it and
        ''' divides the control's cost value by that sum; for example, a cost of 1000 with threat
        ''' factors 2 and 3 gives 1000 / 5 = 200.
        ''' </summary>
        Public Function ConsultarFactoresDeCostoDeControlesPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl
            Dim daoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
            Dim daoCostoControl As IDaoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)
            Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

            Dim dsControlesAndFactoresCosto As DsEstudioControl
            Dim dsControlesAndFactoresCosto2 As DsEstudioControl
            Dim dsAmenazaControl As DsEstudioAmenazaControl
            Dim dsValorCosto As DsCostoControl
            Dim factorCostoCosteado As Decimal
            Dim idcontrol As Integer
            Dim idCosto As Integer
            Dim valorCostoEstudio As Integer
            Dim factorRedControles As Decimal
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            dsControlesAndFactoresCosto = daoEstudioControl.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)

            ' Scratch dataset used only to carry update values to the DAO.
            dsControlesAndFactoresCosto2 = New DsEstudioControl

            For Each costo As DsEstudioControl.TblEstudioControlRow In dsControlesAndFactoresCosto.TblEstudioControl()

                dsControlesAndFactoresCosto2.TblEstudioControl.AddTblEstudioControlRow(dsControlesAndFactoresCosto2.TblEstudioControl.NewTblEstudioControlRow)
                idcontrol = costo.idControl
                dsAmenazaControl = daoEstudioAmenazaControl.ConsultarAmenazasAsociadasAlControl(idcontrol, idEstudio)

                ' Reset for every control so sums never carry over from the previous one.
                factorRedControles = 0
                For Each fRCosto As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In dsAmenazaControl.TblEstudioAmenazaControl()
                    factorRedControles = factorRedControles + fRCosto.factorRedControl
                Next

                ' An idCosto of 0 means no cost is assigned, so the costed factor is 0.
                If costo.idCosto <> 0 Then
                    idCosto = costo.idCosto
                    dsValorCosto = daoCostoControl.ConsultarValorCosto(idCosto)
                    ' Only the first row of the cost lookup is used, and its value is held in an
                    ' Integer local.
                    valorCostoEstudio = dsValorCosto.TblCostoControl(0).valor
                    ' A zero sum would divide by zero, so the factor is set to 0 instead.
                    If factorRedControles = 0 Then
                        factorCostoCosteado = 0
                    Else
                        factorCostoCosteado = valorCostoEstudio / factorRedControles
                    End If
                Else
                    factorCostoCosteado = 0
                End If


                ' Every update is sent from row 0 of the scratch table, which is overwritten with
                ' the current control's values on each pass.
                dsControlesAndFactoresCosto2.TblEstudioControl(0).idEstudioControl = costo.idEstudioControl
                dsControlesAndFactoresCosto2.TblEstudioControl(0).totalFactorRedControl = factorRedControles
                dsControlesAndFactoresCosto2.TblEstudioControl(0).factorCostoCosteado = factorCostoCosteado
                ' Uses the db obtained at the start of the method; no transaction is opened here,
                ' so each update stands on its own.
                daoEstudioControl.ActualizarFactorCostoCosteadoPorControl(dsControlesAndFactoresCosto2.TblEstudioControl(0), db)
            Next

            ' The report is queried after all the updates, so it reflects the newly written
            ' factors.
            Return daoEstudioControl.ReporteControlesAndFactorDeCostoPorEstudio(idEstudio)
        End Function


    End Class
End Namespace
