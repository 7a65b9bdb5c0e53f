' Business-layer singleton for findings in standard-compliance audits, grouped by office audit and
' chapter. It resolves its DAOs through LocalizadorAccesoDatos on each call. Queries and the
' analysis and validation saves go straight to the DAO and return its result. The main save runs
' in a set order: it rejects a description that a different finding already uses in the same
' office audit and chapter, it sets the auditor's display name, and it saves inside a transaction
' on a database handle that it passes to the DAO. The id the DAO returns is kept in a local
' variable and returned only after the handle is closed.
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos
Namespace GestorAuditoriaSGR
    Public Class GestorHallazgoNorma
        ''' <summary>
        ''' Created lazily by getInstance and shared by every caller.
        ''' </summary>
        Private Shared instance As GestorHallazgoNorma = Nothing

        '-------------------------------------------------------------------------------
        ' Constructor que evita que un nuevo objeto de la clase GestorHallazgoNorma sea creado
        Private Sub New()
        End Sub
        '--------------------------------------------------------------------------------
        'Descripción: Retorna la instancia única del gestor de Hallazgos por capítulo (Singelto)
        '--------------------------------------------------------------------------------
        Public Shared Function getInstance() As GestorHallazgoNorma
            ' The first call builds the object and later calls reuse it. There are no instance
            ' fields, so nothing leaks between callers.
            If IsNothing(instance) Then
                instance = New GestorHallazgoNorma()
            End If
            Return instance
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Obtiene los hallazgos existentes por capítulo.
        '------------------------------------------------------------------------------------------------------------
        Public Function ConsultarHallazgosAuditoriaPorCapitulo(idOficinaAuditoria As Integer, idCapitulo As Integer) As DsHallazgoCumplimientoNorma
            ' Both ids go to the DAO as given, with no check here that they exist.
            Dim daoHallazgo As IDaoHallazgoCumplimientoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Return daoHallazgo.ConsultarHallazgosAuditoriaPorCapitulo(idOficinaAuditoria, idCapitulo)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Obtiene un hallazgo existente.
        '------------------------------------------------------------------------------------------------------------
        Public Function ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma As Integer) As DsHallazgoCumplimientoNorma
            ' The dataset from the DAO is returned unchanged.
            Dim daoHallazgoCumplimiento As IDaoHallazgoCumplimientoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Return daoHallazgoCumplimiento.ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda un nuevo hallazgo o actualiza uno ya existente.
        '------------------------------------------------------------------------------------------------------------
        Public Function GuardarHallazgoAuditoriaCumplimientoNormas(hallazgo As DsHallazgoCumplimientoNorma) As Integer
            ' Reads and updates only row 0 of the incoming dataset. An empty table throws on the
            ' first index.
            Dim auditor As String
            Dim daoHallazgoCumplimientoNorma As IDaoHallazgoCumplimientoNorma = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Dim daoUsuario As AccesoDatos.ConfiguracionEmpresa.IDaoUsuario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoUsuario)
            Dim dsUsuario As DsUsuario
            Dim dataBase As AccesoDatos.IDataBase
            Dim idHallazgoCumplimientoNorma As Integer
            Dim dsHallazgo As DsHallazgoCumplimientoNorma
            ' The duplicate key is the description together with the office audit and the chapter.
            ' The same text under another chapter therefore does not count as a duplicate.
            dsHallazgo = daoHallazgoCumplimientoNorma.ConsultarHallazgoPorDescripcionAndCapitulo(hallazgo.TblHallazgoCumplimientoNorma(0).descripcionHallazgo, hallazgo.TblHallazgoCumplimientoNorma(0).idOficinaAuditoria, hallazgo.TblHallazgoCumplimientoNorma(0).idCapitulo)
            If (dsHallazgo.TblHallazgoCumplimientoNorma.Count > 0 _
                AndAlso dsHallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma _
                <> hallazgo.TblHallazgoCumplimientoNorma(0).idHallazgoCumplimientoNorma) Then
                ' Only an existing row with a different id raises this. For example, an incoming
                ' id of 3 against a stored id of 3 passes, while a stored id of 5 throws with the
                ' HallazgoYaExiste message.
                Dim exceptionLogica As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.HallazgoYaExiste, hallazgo.TblHallazgoCumplimientoNorma(0).descripcionHallazgo)
                exceptionLogica.agregarError(error1)
                Throw exceptionLogica
            End If

            ' Requested only after validation, so a rejected duplicate never opens a handle.
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' With no matching user the auditor becomes a single space. Otherwise it is nombre, a
            ' space, then apellido.
            dsUsuario = daoUsuario.ConsultarUsuarioPoridUsuario(hallazgo.TblHallazgoCumplimientoNorma(0).idUsuario)
            If (dsUsuario.TblUsuario.Count > 0) Then
                auditor = dsUsuario.TblUsuario(0).nombreUsuario & " " & dsUsuario.TblUsuario(0).apellidoUsuario
            Else
                auditor = " "
            End If
            Try
                ' The lookups above stay outside the transaction. Only the write below is inside
                ' it.
                dataBase.BeginTran()
                ' This changes the caller's row in place, before the DAO call.
                hallazgo.TblHallazgoCumplimientoNorma(0).auditor = auditor
                ' Kept in a local variable so that Finally can close the handle before the value
                ' is returned.
                idHallazgoCumplimientoNorma = daoHallazgoCumplimientoNorma.GuardarHallazgoAuditoriaCumplimientoNorma(hallazgo, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                ' Rolls back and then re-throws, so the caller gets the exception and no id.
                dataBase.RollbackTran()
                Throw ex
            Finally
                ' Closes the handle whether the commit succeeded or the rollback ran.
                dataBase.Close()
            End Try
            ' Reached only after a commit, so the value is the one the DAO returned inside the
            ' committed transaction.
            Return idHallazgoCumplimientoNorma
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda un nuevo  o actualiza un análisis para un hallazgo 
        '------------------------------------------------------------------------------------------------------------
        Public Function GuardarAnalisisHallazgoAuditoriaCumplimientoNormas( _
                hallazgo As DsHallazgoCumplimientoNorma) As Integer

            ' No duplicate check and no handle passed. The DAO's integer comes straight back.
            Dim daoHallazgoCumplimientoNorma As IDaoHallazgoCumplimientoNorma = _
            LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Return _
                daoHallazgoCumplimientoNorma.GuardarAnalisisHallazgoAuditoriaCumplimientoNormas(hallazgo)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción: Guarda la validación de un hallazgo
        '------------------------------------------------------------------------------------------------------------
        Public Function GuardarValidacionHallazgoAuditoriaCumplimientoNormas( _
            hallazgo As DsHallazgoCumplimientoNorma) As Integer
            ' Unlike the control-compliance version, this returns the DAO's integer result.
            Dim daoHallazgoCumplimientoNorma As IDaoHallazgoCumplimientoNorma = _
         LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Return daoHallazgoCumplimientoNorma.GuardarValidacionHallazgoAuditoriaCumplimientoNormas(hallazgo)
        End Function
        '------------------------------------------------------------------------------------------------------------
        'Descripción:Consulta la información de los hallazgos para cumplimiento de normas para generar el informe 
        'de auditoría de tres columnas
        '------------------------------------------------------------------------------------------------------------
        Public Function ConsultarInformeAuditoriaTresColumnasParaCumplNormas(idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma
            ' The plan id goes to the DAO unchanged, and the DAO's dataset is returned as built.
            Dim daoHallazgoCumplimientoNorma As IDaoHallazgoCumplimientoNorma = _
              LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            Dim hallazgoAuditoria As DsHallazgoCumplimientoNorma
            hallazgoAuditoria = daoHallazgoCumplimientoNorma.ConsultarInformeAuditoriaTresColumnasParaCumplNormas(idPlanAuditoria)
            Return hallazgoAuditoria
        End Function
    End Class
End Namespace
