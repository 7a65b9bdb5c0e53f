Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.Reportes

Imports System.Web.UI.Page
Imports System.Web.UI.WebControls

Partial Public Class AnalisisIncumplimientosBcp
    Inherits BasePage

    'Declaracion de variables
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim numeroFila As Integer

    Protected Sub Page_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles Me.Load

        'Si no es PostBack Y hay Id de empresa seleccionada en la URL hacer
        'lo siguiente
        If (Not IsPostBack) AndAlso (Not IsNothing(Request("IdEmpresa"))) Then
            'Si el control lblEmpresaSeleccionada no tiene una empresa 
            'seleccionada tomela de la URL

            'Primero a la variable que almacena el id de la empresa
            'seleccionada la enviamos a la URL y si esta llena entonces
            'enviamos a guardar en la url
            idEmpresa = CType(Request("IdEmpresa"), Integer)
            lblIdEmpresa.Text = CType(idEmpresa, String)
            CargarNombreEmpresa(idEmpresa)

        End If

        'Cargar la matriz si el control guarda un id de empresa 
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
            If ConsultarMonitoreoPorIdEmpresa(idEmpresa) <> "" Then
                idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
                CrearMatriz()
                ManejarEstadoAnalisisIncumplimientos(idEmpresa)
            End If
        End If

        'Si en el control se guardo el id de monitoreo BCP entonces cargamos
        'en la variable local
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        End If

        'Si en URL se encuuentra el numero de fila entonces lo tomamos
        If (Not IsNothing(Request("numeroFila"))) Then
            'Si el control lblEmpresaSeleccionada no tiene una empresa 
            'seleccionada tomela de la URL
            numeroFila = CType(Request("numeroFila"), Integer)
        End If
        lblNumeroFila.Text = CType(numeroFila, String)

        GenerarReporte()

        Me.habilitarControles()
    End Sub
    Public Function habilitarControles()
        Dim perfil As Sesion
        perfil = CType(Session(DATOS_SESION), Sesion)

        If (perfil.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If

        Return ControlesExcluidosReadOnly

    End Function


    'Metodo que carga el nombre de la empresa del monitoreo actual
    'Parametros de entrada:
    'IdEmpresa: Identificador de la empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicioAdministrarEmpresa As IConfiguracionEmpresa
        servicioAdministrarEmpresa = LocalizadorServicios. _
            ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioAdministrarEmpresa.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        Dim dsMonitoreoBcp As DsMonitoreoBcp

        'Consultamos el id de monitoreo del BCP por la empresa 
        'seleccionada
        servicioMonitoreoBcp = LocalizadorServicios. _
            ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        'Consultar el monitoreo actual
        dsMonitoreoBcp = servicioMonitoreoBcp. _
            CargarMonitoreoActualDeBcp(idEmpresa)

        'Guardar el id del monitoreo si es diferente de nulo
        If (dsMonitoreoBcp.TblMonitoreoBcp.Count > 0) Then
            lblIdMonitoreoBcp.Text = CType(dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp, String)
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    'Subrutina que crea la matiz que relaciona los incumplimientos por 
    'motivos de incumplimiento y oficinas
    Private Sub CrearMatriz()

        'Declaracion e inicializacion de variables
        Dim servicioMonitoreoBcp As IMonitoreoBcp
        Dim dsMotivosIncumplimiento As DsMotivoIncumplimientoBcp
        Dim dsOficinas As DsOficinaMonitoreoBcp

        servicioMonitoreoBcp = LocalizadorServicios. _
            ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        'Cargar los motivos de incumplimiento que se relacionan al monitoreo
        dsMotivosIncumplimiento = servicioMonitoreoBcp. _
            ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(idMonitoreoBcp)

        'Insertar los motivos de incumplimiento a la lista 
        gvListaMotivos.DataSource = dsMotivosIncumplimiento
        gvListaMotivos.DataBind()

        'Cargamos las áreas y oficinas seleccionadas en el monitoreo que se
        'analizan
        dsOficinas = servicioMonitoreoBcp. _
            ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)

        'Declaración de variables
        Dim dataTable As DataTable
        Dim dataRow As DataRow
        Dim oficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow
        Dim motivo As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow
        Dim gridViewRow As GridViewRow
        Dim linkOficina As LinkButton
        Dim linkArea As LinkButton
        Dim linkId As LinkButton

        Dim labelConteoReq As Label
        Dim labelTotal As Label
        Dim labelIdMotivo As Label
        Dim celda As TableCell

        Dim cantidadMotivos As Integer
        Dim numVecesMotivo As Integer
        Dim indice As Integer
        Dim numeroFilaGrid As Integer


        Dim tipoInt As Type
        Dim tipoString As Type

        tipoInt = System.Type.GetType("System.Int32")
        tipoString = System.Type.GetType("System.String")

        Dim columnaId As String
        Dim columnaArea As String
        Dim columnaOficina As String
        Dim columnaSpace As String

        'Asignar los nombres de las columnas predeterminadas
        columnaId = GetGlobalResourceObject("Idioma", "lblId")
        columnaArea = GetGlobalResourceObject("Idioma", "lblArea")
        columnaSpace = "  "
        columnaOficina = GetGlobalResourceObject("Idioma", "lblOficina")

        'Columnas Pridefinidas
        dataTable = New DataTable()
        dataTable.Columns.Add(columnaSpace, tipoString)
        dataTable.Columns.Add(columnaId, tipoString)
        dataTable.Columns.Add(columnaArea, tipoString)
        dataTable.Columns.Add(columnaOficina, tipoString)
        cantidadMotivos = 0

        'Agregar las columnas de los  motivos de incumplimiento 
        'y agregarle la cabecera
        For Each motivo In dsMotivosIncumplimiento.TblMotivoIncumplimientoBcp

            dataTable.Columns.Add( _
                GetGlobalResourceObject("Idioma", "lblMotivo") & ": " & _
                motivo.idMotivoIncumplimientoBcp, tipoString)

        Next

        'Crear la columna de total
        dataTable.Columns.Add( _
            GetGlobalResourceObject("Idioma", "lblTotal"), tipoString)

        'Agregar las filas a la tabla
        For Each oficina In dsOficinas.TblOficinaMonitoreoBcp

            dataRow = dataTable.NewRow()

            'Cargar las filas de las areas y oficinas que se monitorearon
            dataRow(columnaId) = oficina.idArea
            dataRow(columnaArea) = oficina.nombreArea
            If oficina.creadaPorUsuario Then
                dataRow(columnaSpace) = oficina.idOficina
                dataRow(columnaOficina) = oficina.nombreOficina
            Else
                dataRow(columnaSpace) = oficina.idOficina
                dataRow(columnaOficina) = " "
            End If

            dataTable.Rows.Add(dataRow)

        Next

        'Insertar los datos encontrados guardados en el data table en el GridView
        gvMatriz.DataSource = dataTable
        gvMatriz.DataBind()

        'Ocultaremos las columnas que tienen los ids utilizado para 
        'el link buttom
        If gvMatriz.HeaderRow IsNot Nothing Then
            gvMatriz.HeaderRow.Cells(0).Visible = False
            gvMatriz.HeaderRow.Cells(1).Visible = True
            gvMatriz.HeaderRow.Cells(2).Visible = True
            gvMatriz.HeaderRow.Cells(3).Visible = True
            gvMatriz.HeaderRow.Cells(4).Visible = True
            'Ponemos la ultima fila del grid en negrita la cabecera
            gvMatriz.HeaderRow.Cells(1).Font.Bold = True
            gvMatriz.HeaderRow.Cells(2).Font.Bold = True
            gvMatriz.HeaderRow.Cells(3).Font.Bold = True
            gvMatriz.HeaderRow.Cells(4).Font.Bold = True
        End If


        'Recorremos el grid para darle el hiperlink a las oficinas y areas
        numeroFilaGrid = 0
        For Each gridViewRow In gvMatriz.Rows

            If gridViewRow.RowType = DataControlRowType.DataRow Then

                'Inicializamos los servicios
                linkId = New LinkButton()
                linkArea = New LinkButton()
                linkOficina = New LinkButton()

                'Ocultamos el Id de la Oficina
                gridViewRow.Cells(0).Visible = False
                gridViewRow.Cells(1).Visible = True
                gridViewRow.Cells(2).Visible = True
                gridViewRow.Cells(3).Visible = True

                'Seleccionamos las columnas que van a tener el hiperlink
                gridViewRow.Cells(0).Visible = False
                gridViewRow.Cells(1).Controls.Add(linkId)
                gridViewRow.Cells(2).Controls.Add(linkArea)
                gridViewRow.Cells(3).Controls.Add(linkOficina)

                linkId.Text = gridViewRow.Cells(1).Text
                linkArea.Text = gridViewRow.Cells(2).Text
                linkOficina.Text = gridViewRow.Cells(3).Text

                'Agregamos el hipervinculo al Primer link
                linkId.PostBackUrl = "AnalisisIncumplimientosBcp.aspx?IdEmpresa=" _
                & CType(idEmpresa, String) _
                & "&numeroFila=" & CType(numeroFilaGrid, String)

                'Agregamos el hipervinculo al segundo link
                linkArea.PostBackUrl = "AnalisisIncumplimientosBcp.aspx?IdEmpresa=" _
                & CType(idEmpresa, String) _
                & "&numeroFila=" & CType(numeroFilaGrid, String)

                'Agregamos el hipervinculo al Tercer link
                linkOficina.PostBackUrl = "AnalisisIncumplimientosBcp.aspx?IdEmpresa=" _
                & CType(idEmpresa, String) _
                & "&numeroFila=" & CType(numeroFilaGrid, String)


                'Ciclo que crea los controles por celda para los motivos de incumplimiento
                'no utilizando la primera porque viene el id y tampoco las dos
                'ultimas columnas que es donde se tiene el total, y recorriendola una por una
                'creando las etiquetas donde van la cantidad de veces
                For indice = 4 To gridViewRow.Cells.Count - 2

                    'Cargar la celda en la cuadricula que esta recorriendo el
                    'cilo. No tomando en cuenta la primera 
                    celda = gridViewRow.Cells(indice)

                    'Crear los controles para insertarlos a las celdas
                    labelConteoReq = New Label()
                    labelConteoReq.Font.Bold = True

                    'Cargar las propiedades a la celda para el label del conteo
                    'de los requerimientos
                    celda.Controls.Add(labelConteoReq)
                    celda.Width = New Unit(70)
                    celda.Height = New Unit(20)

                    'Creanción del label con el Id del motivo de incumplimiento
                    labelIdMotivo = New Label()
                    'idMotifoIncumplemiento
                    labelIdMotivo.Text = dsMotivosIncumplimiento. _
                    TblMotivoIncumplimientoBcp(indice - 4).idMotivoIncumplimientoBcp
                    labelIdMotivo.Visible = False

                    'Insertar el label que guarda el id del motivo de
                    'incumplimiento
                    celda.Controls.Add(labelIdMotivo)

                    'Obtener el número de veces que tiene el motivo de 
                    'incumplimiento para el area
                    numVecesMotivo = servicioMonitoreoBcp. _
                        ConsultarNumVecesDeMotivoIncumplimientoPorOficina( _
                        CType(gridViewRow.Cells(0).Text, Integer), _
                        CType(labelIdMotivo.Text, Integer))

                    'Guardamos en el label el valor de cada celda
                    labelConteoReq.Text = CType(numVecesMotivo, String)


                    'Generamos el total el total de cada fila de las cabeceras
                    cantidadMotivos = cantidadMotivos + numVecesMotivo

                Next

                'Agrgamos a las columnas del total
                indice = gridViewRow.Cells.Count - 1
                labelTotal = New Label()
                celda = gridViewRow.Cells(indice)
                celda.Controls.Add(labelTotal)
                celda.Width = New Unit(70)
                celda.Height = New Unit(20)

                'Ponemos la ultima columna del total del grid en negrita
                labelTotal.Font.Bold = True

                'Ponemos el total a la ultima columna
                labelTotal.Text = CType(cantidadMotivos, String)


                'Dejamos preparada las variables para seguir llenando la ultima
                'fila
                indice = 4
                cantidadMotivos = 0
                numVecesMotivo = 0

                'Incrementamos el número del fila para los hiperlink
                numeroFilaGrid = numeroFilaGrid + 1
            End If

        Next
    End Sub

    Private Sub GenerarReporte()
        Dim reporte As ReporteTortaMotIncBcpPorArea

        reporte = rvReporteTortaMotIncBcpPorArea.Report

        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = idMonitoreoBcp
        reporte.Fila = numeroFila


        rvReporteTortaMotIncBcpPorArea.Focus()
    End Sub
    'Evento clic del boton volver al menu principal
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Me.Response.Redirect("MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & idEmpresa _
         & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)

    End Sub

    Private Sub ManejarEstadoAnalisisIncumplimientos(ByVal idEmpresa As Integer)


        Dim servicio As IMonitoreoBcp
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim perfil As Sesion

        perfil = CType(Session(DATOS_SESION), Sesion)
        If Not perfil.IdPerfil = 6 Then
            Dim idMonitoreo As Integer
            servicio.ActualizarEstadoDeAnalisisIncumplimientosBcp _
                (idEmpresa)
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim seleccionado As String
        seleccionado = drpReportes.SelectedValue

        If seleccionado = CType(1, String) Then

            Response.Redirect("../Reportes/BCP/ReporteIncumplimientosBcpPorArea.aspx?" _
                              & "IdEmpresa=" & idEmpresa _
                              & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)

        ElseIf seleccionado = CType(2, String) Then
            Response.Redirect("../Reportes/BCP/ReporteResumenReqPoIncAndArea.aspx?" _
                              & "IdEmpresa=" & idEmpresa)
        End If

    End Sub
End Class
