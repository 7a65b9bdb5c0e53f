' Manages the links between control objectives and threats inside a study: one query passes
' straight to the DAO from LocalizadorAccesoDatos, and the save and delete methods write in their
' own transaction. Both write methods follow the same order. They return on an empty set, begin
' the transaction, handle each row, pass False to ActualizarEstudioTerminado, set the
' "EstablecerRelacionObjetivosControlConAmenazas" step back to Creado, and then commit. Any
' exception rolls back and is rethrown, and the database is closed in every case. Only the first
' row's idEstudio is used for the study-level updates.
Imports System.Runtime.CompilerServices

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorSGR
	 Public Class GestorEstudioAmenazaObjetivo

		''' <summary>
		''' Created on the first getInstance call; the private constructor leaves getInstance as the
		''' only way to obtain an instance.
		''' </summary>
		Private Shared instance As GestorEstudioAmenazaObjetivo = Nothing

		Private Sub New()

		End Sub
		''' <summary>
		''' Every call after the first returns the same object.
		''' </summary>
		Public Shared Function getInstance() As GestorEstudioAmenazaObjetivo

			If IsNothing(instance) Then
				instance = New GestorEstudioAmenazaObjetivo
			End If
			Return instance
		End Function

		Public Function ConsultarAmenazasPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaObjetivo
			Dim daoEstudioAmenazaObjetivo As IDaoEstudioAmenazaObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaObjetivo)
			Return daoEstudioAmenazaObjetivo.ConsultarAmenazasPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)

		End Function
		''' <summary>
		''' Inserts every row in one transaction, so one failed insert undoes all earlier inserts
		''' and the study updates as well.
		''' </summary>
		Public Sub GuardarRelacionObjetivoAmenazaEnEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo)

			Dim daoEstudioAmenazaObjetivo As IDaoEstudioAmenazaObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaObjetivo)
			Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Try
				' Exit Sub inside the Try still runs the Finally block, so bd.Close is called even
				' though no transaction was begun.
				If dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo.Rows.Count = 0 Then
					Exit Sub
				End If

				bd.BeginTran()
				For Each dr As DsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivoRow In dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo.Rows
					' The shared bd is passed to each insert so all rows join the transaction
					' begun above.
					daoEstudioAmenazaObjetivo.InsertarRelacionObjetivoAmenazaEnEstudio(dr, bd)
				Next
				Dim daoEstudio As IDaoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio), IDaoEstudio)
				' The study is taken from row 0; rows for other studies would still be inserted,
				' but only this study gets the flag and state changes.
				daoEstudio.ActualizarEstudioTerminado(dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo(0).idEstudio, False, bd)
				' Passing bd puts the state change in the same transaction, so a rollback also
				' undoes it.
				ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConAmenazas", EstadoPosible.Creado, bd)

				bd.CommitTran()
			Catch ex As Exception
				bd.RollbackTran()
				Throw ex
			Finally
				bd.Close()
			End Try

		End Sub
		''' <summary>
		''' Deletion goes through EliminacionEnCascada on table "EstudioAmenazaObjetivo" keyed by
		''' idEstudioAmenazaObjetivo, with the id passed as a string, once per row.
		''' </summary>
		Public Sub EliminarRelacionObjetivoAmenazaEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo)
			Dim daoEstudioAmenazaObjetivo As IDaoEstudioAmenazaObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaObjetivo)
			Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
			Dim gestorEstudio As GestorEstudio = GestorEstudio.getInstance()
			Try
				If dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo.Rows.Count = 0 Then
					Exit Sub
				End If

				bd.BeginTran()
				For Each dr As DsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivoRow In dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo.Rows
					gestorEstudio.EliminacionEnCascada("EstudioAmenazaObjetivo", "idEstudioAmenazaObjetivo", CStr(dr.idEstudioAmenazaObjetivo), bd)
				Next
				Dim daoEstudio As IDaoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio), IDaoEstudio)
				' An empty set returned before the transaction started, so row 0 is present
				' here.
				daoEstudio.ActualizarEstudioTerminado(dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo(0).idEstudio, False, bd)
				' This is the same step reset used when saving, so adding or removing links both
				' return the step to Creado.
				ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivo(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConAmenazas", EstadoPosible.Creado, bd)
				bd.CommitTran()
			Catch ex As Exception
				bd.RollbackTran()
				Throw ex
			Finally
				bd.Close()
			End Try
		End Sub

	End Class
End Namespace
