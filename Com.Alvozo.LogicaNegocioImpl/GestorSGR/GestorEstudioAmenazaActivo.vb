' Manages the links between threat-study entries and assets, and totals the value of the affected
' assets. Each method gets the asset DAO from LocalizadorAccesoDatos on every call, and the read
' methods simply pass its result through. GuardarRelacionAmenazaActivo turns each row's
' seleccionado flag into an insert or a delete. It writes through the IDataBase the caller
' supplies, so the caller owns the transaction and the connection.
' ConsultarTotalActivosAfectadosPorUnaAmenaza marks every fetched row as selected and then reuses
' ObtenerTotalActivosImpactados, so both totals follow the same summing rule.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR

    Public Class GestorEstudioAmenazaActivo

#Region "Atributos"
        ''' <summary>
        ''' The single instance, created lazily by getInstance and kept for the life of the process.
        ''' </summary>
        Private Shared instance As GestorEstudioAmenazaActivo = Nothing
#End Region

#Region "Constructor"

        ''' <summary>
        ''' The constructor is private, so getInstance is the only way to get an instance.
        ''' </summary>
        Private Sub New()
        End Sub
#End Region

#Region "Métodos Públicos"

        ''' <summary>
        ''' Builds the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorEstudioAmenazaActivo
            If IsNothing(instance) Then
                instance = New GestorEstudioAmenazaActivo()
            End If
            Return instance
        End Function
#Region "Insert"
        ''' <summary>
        ''' Passes the study-threat id and company id straight to the DAO and returns its dataset
        ''' unchanged.
        ''' </summary>
        Public Function ConsultarActivosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaActivo

            Dim DaoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
            Return DaoEstudioAmenazaActivo.ConsultarActivosAmenaza(idEstudioAmenaza, idEmpresa)

        End Function
#End Region


#Region "Update"
        ''' <summary>
        ''' For each row, an idEstudioAmenazaActivo of 0 means no stored link yet. A selected row
        ''' with id 0 is inserted, and an unselected row with a nonzero id is deleted. A selected
        ''' row that is already stored, or an unselected row that was never stored, is left alone.
        ''' </summary>
        Public Sub GuardarRelacionAmenazaActivo(ByVal dsEstudioAmenazaActivo As DsEstudioAmenazaActivo, db As IDataBase)
            Dim DaoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
            Dim existeRelacionEstudioAmenazaActivo As Integer
            For Each rEstudioAmenazaActivo As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow In dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.Rows
                If rEstudioAmenazaActivo.seleccionado Then
                    If rEstudioAmenazaActivo.idEstudioAmenazaActivo = 0 Then
                        ' The count check stops a duplicate insert when this study-threat and
                        ' asset pair is already stored but the row still carries id 0; the insert
                        ' runs only on a count of 0.
                        existeRelacionEstudioAmenazaActivo = DaoEstudioAmenazaActivo.ContarEstudioAmenazaActivoPorIdEstudioAmenazaAndIdActivo(rEstudioAmenazaActivo, db)
                        If existeRelacionEstudioAmenazaActivo = 0 Then
                            DaoEstudioAmenazaActivo.InsertarEstudioAmenazaActivo(rEstudioAmenazaActivo, db)
                        End If
                    End If
                ElseIf Not rEstudioAmenazaActivo.seleccionado Then
                    If rEstudioAmenazaActivo.idEstudioAmenazaActivo <> 0 Then
                        ' Deletes by the stored link id, using the caller's db, so the delete
                        ' joins the same transaction as any inserts.
                        DaoEstudioAmenazaActivo.EliminarEstudioAmenazaActivo(rEstudioAmenazaActivo.idEstudioAmenazaActivo, db)
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Adds valorActivo for selected rows only; an empty table returns 0. For example, rows of
        ''' 100 (selected), 50 (not selected) and 25 (selected) give 125.
        ''' </summary>
        Public Function ObtenerTotalActivosImpactados(ByVal dsEstudioAmenazaActivo As DsEstudioAmenazaActivo) As Decimal
            Dim total As Decimal = 0

            For Each rEstudioAmenazaActivo As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow In dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.Rows
                If rEstudioAmenazaActivo.seleccionado Then
                    total = total + rEstudioAmenazaActivo.valorActivo
                End If
            Next

            Return total
        End Function

        ''' <summary>
        ''' Obtiene el valor total de los activos afectados por una amenaza 
        ''' el cual  nos servira mas adelante para obtener el total de un riesgo
        ''' </summary>
        ''' <param name="idEstudioAmenaza"></param>
        ''' <returns></returns>
        Public Function ConsultarTotalActivosAfectadosPorUnaAmenaza(ByVal idEstudioAmenaza As Integer) As Decimal

            Dim DaoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
            ' This query takes only the study-threat id, unlike ConsultarActivosAmenaza, which
            ' also takes the company id.
            Dim dsActivosAfectados As DsEstudioAmenazaActivo = DaoEstudioAmenazaActivo.ConsultarTotalActivosAfectadosPorUnaAmenaza(idEstudioAmenaza)

            ' Every returned row counts as affected, so forcing seleccionado to True makes the
            ' shared summing method add all of them rather than only the ones already flagged.
            For Each dr As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow In dsActivosAfectados.TblEstudioAmenazaActivo.Rows
                dr.seleccionado = True
            Next

            Dim total As Decimal = ObtenerTotalActivosImpactados(dsActivosAfectados)

            Return total
        End Function
#End Region

#Region "Búsquedas"

        ''' <summary>
        ''' Search by asset id, passed through to the DAO within the given study-threat and company.
        ''' </summary>
        Public Function ConsultarActivoAmenazaParaBusquedaPorIdActivo(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idActivo As Integer) As DsEstudioAmenazaActivo

            Dim DaoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
            Return DaoEstudioAmenazaActivo.ConsultarActivoAmenazaParaBusquedaPorIdActivo(idEstudioAmenaza, idEmpresa, idActivo)

        End Function

        ''' <summary>
        ''' Search by asset description; the text goes to the DAO unchanged.
        ''' </summary>
        Public Function ConsultarActivosAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEstudioAmenazaActivo

            Dim DaoEstudioAmenazaActivo As IDaoEstudioAmenazaActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaActivo)
            Return DaoEstudioAmenazaActivo.ConsultarActivosAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descripcionActivo)

        End Function

#End Region

#End Region


    End Class

End Namespace
