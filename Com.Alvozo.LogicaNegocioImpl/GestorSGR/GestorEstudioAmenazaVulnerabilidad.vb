' Manages the links between a study's threats and vulnerabilities. The query methods pass straight
' to the DAO obtained from LocalizadorAccesoDatos. GuardarRelacionAmenazaVulnerabilidad brings the
' stored links in line with each row's seleccionado flag. Unlike the other write methods in this
' namespace, it neither begins, commits nor closes a transaction. It does all its work on the
' IDataBase it receives, so beginning, committing, rolling back and closing are left to the
' caller.
Imports Com.Alvozo.Core
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Runtime.CompilerServices
Imports Com.Alvozo.LogicaNegocio.DsEstudioAmenazaVulnerabilidad

 Namespace GestorSGR
	 Public Class GestorEstudioAmenazaVulnerabilidad

		''' <summary>
		''' Created on the first getInstance call and shared afterwards.
		''' </summary>
		Private Shared instance As GestorEstudioAmenazaVulnerabilidad = Nothing

		Private Sub New()

		End Sub
		Public Shared Function getInstance() As GestorEstudioAmenazaVulnerabilidad

			If IsNothing(instance) Then
				instance = New GestorEstudioAmenazaVulnerabilidad
			End If
			Return instance
		End Function

		''' <summary>
		''' Pass-through to the DAO, filtered by study threat and company.
		''' </summary>
		Public Function ConsultarVulnerabilidadesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaVulnerabilidad

			Dim daoEstudioAmenazaVulnerabilidad As IDaoEstudioAmenazaVulnerabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaVulnerabilidad)
			Return daoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenaza(idEstudioAmenaza, idEmpresa)

		End Function
		''' <summary>
		''' Each row is decided by two values. With seleccionado True and id 0, the code checks
		''' whether the link exists and inserts it only if the count is 0. With True and id 7 it
		''' does nothing. With False and id 7 it deletes link 7. With False and id 0 it does
		''' nothing.
		''' </summary>
		Public Sub GuardarRelacionAmenazaVulnerabilidad(ByVal dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad, ByVal db As IDataBase)

			Dim daoEstudioAmenazaVulnerabilidad As IDaoEstudioAmenazaVulnerabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaVulnerabilidad)
			Dim cantRelacion As Integer

			For Each dr As TblEstudioAmenazaVulnerabilidadRow In dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad.Rows
				'Buscar si ya existe el registro 
				If dr.seleccionado Then
					If dr.idEstudioAmenazaVulnerabilidad = 0 Then
						' The existence check stops a duplicate insert when a row has no id yet
						' but the same link is already stored.
						cantRelacion = daoEstudioAmenazaVulnerabilidad.ConsultarExistenciaRelacionAmenazaVulnerabilidad(dr, db)
						If cantRelacion = 0 Then 'Si no existe, lo inserto
							daoEstudioAmenazaVulnerabilidad.InsertarEstudioAmenazaVulnerabilidad(dr, db)
						End If

					End If

				Else
					' A nonzero id marks a row that is already stored, so only stored links are
					' deleted.
					If Not dr.seleccionado AndAlso dr.idEstudioAmenazaVulnerabilidad <> 0 Then
						daoEstudioAmenazaVulnerabilidad.EliminarEstudioAmenazaVulnerabilidad(dr.idEstudioAmenazaVulnerabilidad, db)
					End If

				End If
			Next

		End Sub
		''' <summary>
		''' Same query as ConsultarVulnerabilidadesAmenaza, narrowed by a description text handed
		''' unchanged to the DAO.
		''' </summary>
		Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEstudioAmenazaVulnerabilidad

			Dim daoEstudioAmenazaVulnerabilidad As IDaoEstudioAmenazaVulnerabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaVulnerabilidad)
			Return daoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descripcionVulnerabilidad)

		End Function
		''' <summary>
		''' Same query narrowed to a single vulnerability id.
		''' </summary>
		Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idVulnerabilidad As Integer) As DsEstudioAmenazaVulnerabilidad

			Dim daoEstudioAmenazaVulnerabilidad As IDaoEstudioAmenazaVulnerabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaVulnerabilidad)
			Return daoEstudioAmenazaVulnerabilidad.ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(idEstudioAmenaza, idEmpresa, idVulnerabilidad)

		End Function


	End Class
End Namespace
