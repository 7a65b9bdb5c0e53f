' Manages the agent and segment links of a threat-study entry. Queries pass straight through to
' the agent DAO. GuardarRelacionAmenazaAgente inserts or deletes agent links from their selection
' flags, using the caller's IDataBase. GuardarRelacionAmenazaSegmento gets its own IDataBase and
' does the same for segments. When a newly stored segment's agent is not yet linked to the
' study-threat, it builds a one-row agent dataset and passes it, with the same db, to
' GuardarRelacionAmenazaAgente, so storing a segment also stores its agent link.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
    Public Class GestorEstudioAmenazaAgente

#Region "Atributos"
        ''' <summary>
        ''' The single instance, created lazily by getInstance.
        ''' </summary>
        Private Shared instance As GestorEstudioAmenazaAgente = Nothing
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
        ''' Creates the instance on the first call and returns that same object afterwards.
        ''' </summary>
        Public Shared Function getInstance() As GestorEstudioAmenazaAgente
            If IsNothing(instance) Then
                instance = New GestorEstudioAmenazaAgente()
            End If
            Return instance
        End Function

#Region "Consultar"
        ''' <summary>
        ''' Returns the agent rows for a study-threat and company exactly as the DAO gives them.
        ''' </summary>
        Public Function ConsultarAgentesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaAgente

            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Return DaoEstudioAmenazaAgente.ConsultarAgentesAmenaza(idEstudioAmenaza, idEmpresa)

        End Function

#End Region

#Region "Consultar"
        ''' <summary>
        ''' Returns the segment rows for a study-threat and one agent exactly as the DAO gives them.
        ''' </summary>
        Public Function ConsultarSegmentosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento

            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Return DaoEstudioAmenazaAgente.ConsultarSegmentosAmenaza(idEstudioAmenaza, idAgente)

        End Function
#End Region

        ''' <summary>
        ''' Uses the same rules as the asset links: id 0 marks a row that is not yet stored. A
        ''' selected row with id 0 is inserted unless the existence query finds the pair. An
        ''' unselected row with a nonzero id is deleted. Every other combination is left alone.
        ''' </summary>
        Public Sub GuardarRelacionAmenazaAgente(ByVal dsEstudioAmenazaAgente As DsEstudioAmenazaAgente, db As IDataBase)
            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Dim existeRelacionEstudioAmenazaAgente As Integer
            For Each rEstudioAmenazaAgente As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow In dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.Rows
                If rEstudioAmenazaAgente.seleccionado Then
                    If rEstudioAmenazaAgente.idEstudioAmenazaAgente = 0 Then
                        ' A nonzero result means the study-threat and agent pair already exists,
                        ' so no second row is inserted.
                        existeRelacionEstudioAmenazaAgente = DaoEstudioAmenazaAgente.ConsultarExistenciaRelacionAmenazaAgente(rEstudioAmenazaAgente, db)
                        If existeRelacionEstudioAmenazaAgente = 0 Then
                            DaoEstudioAmenazaAgente.InsertarEstudioAmenazaAgente(rEstudioAmenazaAgente, db)
                        End If
                    End If
                ElseIf Not rEstudioAmenazaAgente.seleccionado Then
                    If rEstudioAmenazaAgente.idEstudioAmenazaAgente <> 0 Then
                        DaoEstudioAmenazaAgente.EliminarEstudioAmenazaAgente(rEstudioAmenazaAgente.idEstudioAmenazaAgente, db)
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Guarda los segmentos seleccionados por el usuario en la tabla TblEstudioAmenazaSegmento, TblEstudioAmenazaAgente y TblEstudioAmenazaActivo
        ''' en base al identificador del segmento.
        ''' </summary>
        ''' <param name="dsEstudioAmenazaSegmento">Identificador del segmento seleccionado por el usuario.</param>
        Public Sub GuardarRelacionAmenazaSegmento(ByVal dsEstudioAmenazaSegmento As DsEstudioAmenazaSegmento)

            ' The IDataBase comes from the locator here instead of from a caller. The same object
            ' goes to every segment write and to the nested GuardarRelacionAmenazaAgente call.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim daoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)

            For Each rEstudioAmenazaSegmento As DsEstudioAmenazaSegmento.TblEstudioAmenazaSegmentoRow In dsEstudioAmenazaSegmento.TblEstudioAmenazaSegmento.Rows
                If rEstudioAmenazaSegmento.seleccionado Then
                    ' Only selected segments not yet stored, with id 0, are inserted. A selected
                    ' segment that is already stored causes no write and no agent check.
                    If rEstudioAmenazaSegmento.idEstudioAmenazaSegmento = 0 Then
                        daoEstudioAmenazaAgente.InsertarEstudioAmenazaSegmento(rEstudioAmenazaSegmento, db)

                        ' A count of 0 means this study-threat has no link to the segment's agent
                        ' yet.
                        Dim existeAgente As Integer = daoEstudioAmenazaAgente.ContarEstudioAmenazaAgentePoridEstudioAmenazaAndidAgente(rEstudioAmenazaSegmento.idEstudioAmenaza, rEstudioAmenazaSegmento.idAgente)

                        If existeAgente = 0 Then

                            Dim dsEstudioAmenazaAgente As New DsEstudioAmenazaAgente
                            ' Adds exactly one new row, so index 0 in the lines below always
                            ' addresses it.
                            dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.AddTblEstudioAmenazaAgenteRow(dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.NewTblEstudioAmenazaAgenteRow())

                            ' Id 0 together with seleccionado True sends the row into the insert
                            ' branch of GuardarRelacionAmenazaAgente, which checks for an existing
                            ' link again before inserting.
                            dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(0).idEstudioAmenazaAgente = 0
                            dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(0).idAgente = rEstudioAmenazaSegmento.idAgente
                            dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(0).idEstudioAmenaza = rEstudioAmenazaSegmento.idEstudioAmenaza
                            dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(0).seleccionado = True

                            GuardarRelacionAmenazaAgente(dsEstudioAmenazaAgente, db)

                        End If
                    End If
                ElseIf Not rEstudioAmenazaSegmento.seleccionado Then
                    If rEstudioAmenazaSegmento.idEstudioAmenazaSegmento <> 0 Then
                        ' Removes only the segment link; the agent link added along with it stays
                        ' stored.
                        daoEstudioAmenazaAgente.EliminarEstudioAmenazaSegmento(rEstudioAmenazaSegmento.idEstudioAmenazaSegmento, db)

                    End If
                End If
            Next

        End Sub

        ''' <summary>
        ''' Returns the DAO's agent dataset for a segment id unchanged.
        ''' </summary>
        Public Function ConsultarIdentificadorAgentePorIdSegmento(ByVal idSegmento As Integer) As DsEstudioAmenazaAgente
            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Return DaoEstudioAmenazaAgente.ConsultarIdentificadorAgentePorIdSegmento(idSegmento)
        End Function


#Region "Métodos de Búsquedas"

        ''' <summary>
        ''' Search by agent id within a study-threat and company, passed through to the DAO.
        ''' </summary>
        Public Function ConsultarAgentesAmenazaParaBusquedaPorIdAgente(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaAgente

            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Return DaoEstudioAmenazaAgente.ConsultarAgentesAmenazaParaBusquedaPorIdAgente(idEstudioAmenaza, idEmpresa, idAgente)

        End Function

        ''' <summary>
        ''' Search by agent description; the text goes to the DAO unchanged.
        ''' </summary>
        Public Function ConsultarAgentesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descricpionAgente As String) As DsEstudioAmenazaAgente

            Dim DaoEstudioAmenazaAgente As IDaoEstudioAmenazaAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAgente)
            Return DaoEstudioAmenazaAgente.ConsultarAgentesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descricpionAgente)

        End Function

#End Region


#End Region


    End Class

End Namespace
