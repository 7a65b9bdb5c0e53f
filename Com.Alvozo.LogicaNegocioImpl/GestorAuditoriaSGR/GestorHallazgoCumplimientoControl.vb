' Business-layer singleton for findings in control-compliance audits. It fetches its data-access
' objects from LocalizadorAccesoDatos on every call and holds no references to them. Reads,
' analysis saves, validation saves and the report query go straight to the DAO. The main save does
' three things in order: it rejects a description that a different finding already uses under the
' same threat, it builds the auditor's display name from the user table, and only then it opens a
' transaction on a database handle that it passes to the DAO. That handle is closed on every path
' after the transaction starts.
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos
Namespace GestorAuditoriaSGR
    Public Class GestorHallazgoCumplimientoControl

        ''' <summary>
        ''' Filled on the first call to getInstance and then shared by all callers for the life of
        ''' the process.
        ''' </summary>
        Private Shared instance As GestorHallazgoCumplimientoControl = Nothing

        '-------------------------------------------------------------------------------
        ' Constructor that prevents a default instance of the GestorHallazgoCumplimientoControl class from being created.
        Private Sub New()
        End Sub
        '--------------------------------------------------------------------------------
        'Descripción: Retorna la instancia única del gestor de Hallazgos para cumplimiento de controles (Singelto)
        '--------------------------------------------------------------------------------
        Public Shared Function getInstance() As GestorHallazgoCumplimientoControl
            ' The first call creates the object and later calls return the same one. The class has
            ' no per-instance fields, so sharing it carries no state between callers.
            If IsNothing(instance) Then
                instance = New GestorHallazgoCumplimientoControl()
            End If
            Return instance
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Obtiene un hallazgo existente.
        '------------------------------------------------------------------------------------------------------------
        Public Function ConsultarHallazgoAuditoriaCumplimientoControlPorId(idHallazgoCumplimientoControl As Integer) As DsHallazgoCumplimientoControl
            ' Looked up on each call, so the gestor never keeps a DAO between requests.
            Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
            Return daoHallazgoCumplimientoControl.ConsultarHallazgoAuditoriaCumplimientoControlPorId(idHallazgoCumplimientoControl)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda un nuevo hallazgo o actualiza uno ya existente.
        '------------------------------------------------------------------------------------------------------------
        Public Function GuardarHallazgoAuditoriaCumplimientoControles(hallazgo As DsHallazgoCumplimientoControl) As Integer
            ' Only row 0 of the incoming dataset is read or changed. If the table is empty, the
            ' indexing below throws before any lookup.
            Dim auditor As String
            Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
            Dim daoUsuario As AccesoDatos.ConfiguracionEmpresa.IDaoUsuario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoUsuario)
            Dim dsUsuario As DsUsuario
            Dim dataBase As AccesoDatos.IDataBase
            Dim dsHallazgo As DsHallazgoCumplimientoControl
            ' A match is a conflict only when it belongs to another id, so re-saving a finding
            ' with its own text passes. For example, an incoming id of 7 with description "X"
            ' passes if the stored "X" row has id 7, and throws if it has id 9.
            dsHallazgo = daoHallazgoCumplimientoControl.ConsultarHallazgoPorDescripcionAndAmenaza(hallazgo.TblHallazgoCumplimientoControl(0).descripcionHallazgo, hallazgo.TblHallazgoCumplimientoControl(0).idEstudioAmenazaAuditoria)
            If (dsHallazgo.TblHallazgoCumplimientoControl.Count > 0 _
                AndAlso dsHallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl _
                <> hallazgo.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl) Then
                ' The error text is the HallazgoYaExiste resource with the description filled in.
                ' It is thrown before a database handle exists, so nothing needs closing.
                Dim exceptionLogica As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.HallazgoYaExiste, hallazgo.TblHallazgoCumplimientoControl(0).descripcionHallazgo)
                exceptionLogica.agregarError(error1)
                Throw exceptionLogica
            End If

            ' Obtained only after validation passes.
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The name is built as nombre, a space, then apellido. An unknown user id yields a
            ' single space rather than failing.
            dsUsuario = daoUsuario.ConsultarUsuarioPoridUsuario(hallazgo.TblHallazgoCumplimientoControl(0).idUsuario)
            If (dsUsuario.TblUsuario.Count > 0) Then
                auditor = dsUsuario.TblUsuario(0).nombreUsuario & " " & dsUsuario.TblUsuario(0).apellidoUsuario
            Else
                auditor = " "
            End If
            Try
                ' The transaction covers only the DAO write. The duplicate check and the user
                ' lookup run outside it.
                dataBase.BeginTran()
                ' This writes the auditor into the caller's own row, so the caller's dataset keeps
                ' the new value even if the save then fails.
                hallazgo.TblHallazgoCumplimientoControl(0).auditor = auditor
                ' Assigning to the function name makes the DAO's integer result the method's
                ' return value.
                GuardarHallazgoAuditoriaCumplimientoControles = daoHallazgoCumplimientoControl.GuardarHallazgoAuditoriaCumplimientoControl(hallazgo, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                ' Rollback comes before the re-throw, so nothing written inside the transaction
                ' stays committed when the caller sees the error.
                dataBase.RollbackTran()
                Throw ex
            Finally
                ' Runs on commit and on failure alike, so the handle opened for this save is
                ' released either way.
                dataBase.Close()
            End Try
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda un nuevo  o actualiza un análisis para un hallazgo 
        '------------------------------------------------------------------------------------------------------------
        Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoControles( _
                hallazgo As DsHallazgoCumplimientoControl) As Integer

            ' No duplicate check and no database handle here. Any transaction handling belongs to
            ' the DAO.
            Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
            Return _
                daoHallazgoCumplimientoControl.GuardarAnalisisHallazgoAuditoriaCumplimientoControles(hallazgo)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda la validación de un hallazgo
        '------------------------------------------------------------------------------------------------------------
        Public Sub GuardarValidacionHallazgoAuditoriaCumplimientoControles( _
            hallazgo As DsHallazgoCumplimientoControl)
            ' Same pattern as the analysis save. The DAO's result is not passed back, since this
            ' is a Sub.
            Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = _
         LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
            daoHallazgoCumplimientoControl.GuardarValidacionHallazgoAuditoriaCumplimientoControles(hallazgo)
        End Sub
        '------------------------------------------------------------------------------------------------------------
        'Descripción:Consulta la información de los hallazgos para cumplimiento de controles para generar el informe 
        'de auditoría de tres columnas
        '------------------------------------------------------------------------------------------------------------
        Public Function ConsultarInformeAuditoriaTresColumnasParaCumplControles(idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl
            ' Only the findings DAO is used to build the result. The dataset for the three-column
            ' report comes back exactly as the DAO built it.
            Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = _
                       LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
            Dim motivoIncumplimiento As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
            Dim hallazgoAuditoria As DsHallazgoCumplimientoControl
            Dim auxHallazgo As New DsHallazgoCumplimientoControl
            hallazgoAuditoria = daoHallazgoCumplimientoControl.ConsultarDatosDeHallazgosParaGenerarReporteTresColumnasCumplControles(idPlanAuditoria)
            Return hallazgoAuditoria
        End Function

    End Class
End Namespace
