' Business-logic singleton for the links between a study's threat scenario and controls.
' GuardarRelacionEscenarioAmenazaControl turns a study-threat id into its catalog threat, reads
' the controls catalogued for that threat and writes one link row per control under the scenario.
' EliminarRelacionEscenarioAmenazaControl deletes a scenario's links one row at a time. Both write
' through an IDataBase passed in by the caller, so the caller owns the transaction and the
' connection. The other methods hand queries straight to data-access objects obtained from
' LocalizadorAccesoDatos.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos

Namespace GestorSGR

Public Class GestorEstudioEscenarioAmenazaControl

    ''' <summary>
    ''' Created on the first call to getInstance and reused after that; the private constructor
    ''' leaves getInstance as the only way to get an instance.
    ''' </summary>
    Private Shared instance As GestorEstudioEscenarioAmenazaControl = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorEstudioEscenarioAmenazaControl

        If IsNothing(instance) Then

            instance = New GestorEstudioEscenarioAmenazaControl()

        End If

        Return instance

    End Function

    ''' <summary>
    ''' Returns True after writing one link per catalogued control, and returns False without
    ''' writing when the threat has no controls. Example: a threat with controls 4 and 9 yields the
    ''' rows (scenario, 4) and (scenario, 9).
    ''' </summary>
    Public Function GuardarRelacionEscenarioAmenazaControl(ByVal idEstudioAmenazaEscenario As Integer, ByVal idEstudioAmenaza As Integer, _
                                                        ByVal db As IDataBase) As Boolean

        'consultar control por la amenaza
        Dim dao As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

        Dim ds As DsEstudioAmenaza
        ds = dao.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(idEstudioAmenaza, db)

        ' Reads row 0 with no count check, so an idEstudioAmenaza that matches no row raises
        ' instead of returning False.
        Dim idAmenaza As Integer = ds.TblEstudioAmenaza(0).idAmenaza
        Dim idEstudio As Integer = ds.TblEstudioAmenaza(0).idEstudio

        Dim daoAmenazaControl As IDaoAmenazaControl
        daoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)

        ' Unlike the calls around it, this catalog query is not given db.
        Dim amenazaControl As DsAmenazaControl = daoAmenazaControl.ConsultarAmenazaControlPoridAmenaza(idAmenaza)

        If amenazaControl.TblAmenazaControl.Count <> 0 Then

            'guardar en la relacion escenario amenaza control

            Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl

            daoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)

            For Each fila As DsAmenazaControl.TblAmenazaControlRow In amenazaControl.TblAmenazaControl.Rows

                Dim idControl As Integer = fila.idControl

                Dim dsEstudioEscenarioAmenazaControl As DsEstudioEscenarioAmenazaControl

                ' Each control gets a fresh one-row dataset, so index 0 always addresses the row
                ' being saved; rows are saved one by one on the shared db.
                dsEstudioEscenarioAmenazaControl = New DsEstudioEscenarioAmenazaControl()

                dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl.AddTblEstudioEscenarioAmenazaControlRow(dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl.NewTblEstudioEscenarioAmenazaControlRow())

                dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl(0).idEstudioAmenazaEscenario = idEstudioAmenazaEscenario
                dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl(0).idControl = idControl

                daoEstudioEscenarioAmenazaControl.GuardarRelacionEscenarioAmenazaControl(dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl(0), db)

            Next

            Return True

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads the scenario's link rows through db and deletes each one by its own key. Returns True
    ''' if any link existed and False, doing nothing, if none did.
    ''' </summary>
    Public Function EliminarRelacionEscenarioAmenazaControl(ByVal idEstudioAmenazaEscenario As Integer, ByVal db As IDataBase) As Boolean

        Dim dao As IDaoEstudioEscenarioAmenazaControl
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)

        Dim ds As DsEstudioEscenarioAmenazaControl

        ds = dao.ConsultarEstudioEscenarioAmenazaControlPoridEstudioAmenazaEscenario(idEstudioAmenazaEscenario, db)

        If ds.TblEstudioEscenarioAmenazaControl.Count <> 0 Then

            For Each fila As DsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControlRow In ds.TblEstudioEscenarioAmenazaControl.Rows

                Dim idEstudioAmenazaEscenarioControl As Integer = fila.idEstudioEscenarioAmenazaControl

                dao.EliminarRelacionEscenarioAmenazaControl(idEstudioAmenazaEscenarioControl, db)

            Next

            Return True

        Else
            Return False
        End If

    End Function

    Public Function ConsultarControlesRelacionadosConUnaAmenazaYEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsControl
        Dim dao As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
        Return dao.ConsultarControlesRelacionadosConUnaAmenazaYEscenario(idEstudioAmenazaEscenario)
    End Function

    Public Function ConsultarControlesEscenarioPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEscenario As Integer) As DsEstudioEscenarioAmenazaControl
        Dim dao As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
        Return dao.ConsultarControlesEscenarioPorIdEstudioAmenaza(idEstudioAmenaza, idEscenario)
    End Function

    ''' <summary>
    ''' Takes its IDataBase from the locator rather than from the caller.
    ''' </summary>
    Public Function ConsultarAmenazasParaReporteAnalisisCostoEfectividad(ByVal idEstudio As Integer) As DsEstudioAmenazaControl
        Dim dao As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Return dao.ConsultarAmenazasParaReporteAnalisisCostoEfectividad(idEstudio, db)
    End Function


End Class
End Namespace
