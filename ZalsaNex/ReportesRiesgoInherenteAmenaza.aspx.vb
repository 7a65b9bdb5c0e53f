Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' On first load, reads IdEstudio from the request and fills labels with the company and names from
''' that record. It then fills a threat list grid and builds a probability-by-impact matrix whose
''' cells list threat ids and are colored by criticality. Finally it marks the
''' ReportesRiesgoInherente step in the state machine. The labels lblIdEstudio and lblIdEmpresa
''' carry the ids between methods and across postbacks, so ObtenerIdEmpresa must run before
''' CrearSemaforo, which reads lblIdEmpresa. Both buttons redirect with the two ids in the query
''' string.
''' </summary>
Public Class ReportesRiesgoInherenteAmenaza
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request, so an error shown on an earlier request does not persist.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            lblIdEstudio.Text = Request("IdEstudio")
            ' CInt throws if IdEstudio is missing or not numeric, and then nothing below runs.
            ObtenerIdEmpresa(CInt(lblIdEstudio.Text))
            LlenarDatosRI()
            CrearSemaforo()
            ActualizarEstado()
        End If

    End Sub

    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        Dim objSERV As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = objSERV.CargarEstudio(idEstudio)
        ' Only the first row is read, so an id with no matching row fails here.
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
    End Sub

    Private Sub LlenarDatosRI()
        Dim objSERV As ISistemaGestionRiesgosEtapaTres _
        = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Dim dao As New DaoEstudioAmenaza
        LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DataSet

        ' The same DAO call is made in CrearSemaforo with probability and impact values as the
        ' last two arguments; here both are zero.
        ds = dao.ConsultarAmenazasPorEstudio(CInt(lblIdEstudio.Text), 0, 0)

        gvListaAmenaza.DataSource = ds
        gvListaAmenaza.DataBind()

        gvListaAmenaza.Visible = True

    End Sub

    Private Sub ActualizarEstado()

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            Dim d As New DaoProceso
            ' aux is this step's menu value, compared below with the last step finished as
            ' RevisionTerminado.
            Dim aux As Integer = d.ObtenerMenu("ReportesRiesgoInherente")
            Dim estadoAnterior As Integer
            estadoAnterior = d.UltimoEstadoTerminado(CInt(lblIdEstudio.Text), "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.RevisionTerminado, aux)

            ' States are written only when the last finished step is at or before this page's menu
            ' value, so revisiting after later steps have finished leaves the instance untouched.
            If estadoAnterior <= aux Then
                db.BeginTran()

                ' EnProceso and then RevisionTerminado are written in one transaction, so either
                ' both are applied or neither is.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                 CInt(lblIdEstudio.Text), "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.EnProceso, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                CInt(lblIdEstudio.Text), "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.RevisionTerminado, db)
                db.CommitTran()
            End If


        Catch ex As Exception
            ' Undoes any partial state change before the exception reaches the caller.
            db.RollbackTran()
            Throw ex
        Finally
            ' Runs on success and on failure, so the connection is closed either way.
            db.Close()
        End Try

    End Sub

    Private Sub CrearSemaforo()

        Dim c As TableCell
        Const longitudColumna As Integer = 100
        Const longitudFila As Integer = 80
        Dim objServicio As IConfiguracionElementoSGR
        objServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsCriticidad As DsCriticidad

        Dim objSERV As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dao As New DaoEstudioAmenaza
        Dim dsProbabilidad As DsProbabilidad = objServicio.ConsultarProbabilidad(CInt(lblIdEmpresa.Text))
        Dim dsImpacto As DsImpacto = objServicio.ConsultarImpacto(CInt(lblIdEmpresa.Text))
        Dim dt As New DataTable
        Dim columTypeInt = Type.GetType("System.Int32")
        Dim columTypeString = Type.GetType("System.String")
        Dim txtBox As System.Web.UI.WebControls.TextBox
        ' The resource text becomes the name of the column that holds the probability value.
        Dim nombreBoton As String = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValor"))

        ' Table layout: column 0 is the hidden probability id, column 1 the probability value,
        ' then one text column per impact, named by its valorImpacto in the order the impacts are
        ' returned. Two impacts with the same value would give a duplicate column name, which the
        ' DataTable rejects.
        dt.Columns.Add("idProbabilidad", columTypeInt)
        dt.Columns.Add(nombreBoton, columTypeInt)

        Dim colum As Integer = 0
        For Each ImpactoRow As DsImpacto.TblImpactoRow In dsImpacto.TblImpacto
            dt.Columns.Add(CStr(ImpactoRow.valorImpacto), columTypeString)
        Next
        'Insertamos probabilidad en el datatable
        Dim drw As DataRow
        For Each ProbabilidadRow As DsProbabilidad.tblProbabilidadRow In dsProbabilidad.tblProbabilidad
            drw = dt.NewRow()
            drw("idProbabilidad") = ProbabilidadRow.idProbabilidad
            drw(nombreBoton) = ProbabilidadRow.valorProbabilidad
            dt.Rows.Add(drw)
        Next


        gvSemaforo.DataSource = dt
        gvSemaforo.DataBind()
        gvSemaforo.HeaderRow.Cells(0).Visible = True
        ' Header cell 0 matches the hidden id column of the data rows.
        gvSemaforo.HeaderRow.Cells(0).Visible = False

        For Each rowGV As GridViewRow In gvSemaforo.Rows
            If rowGV.RowType = DataControlRowType.DataRow Then
                rowGV.Cells(0).Visible = False
                rowGV.Cells(1).Font.Bold = True


                ' Grid cell index colum maps to impact row colum - 2 because cells 0 and 1 hold
                ' the id and the value. For example, cell 2 maps to impact 0. This only holds if
                ' the grid generates its columns in table order.
                For colum = 2 To rowGV.Cells.Count - 1
                    c = rowGV.Cells(colum)
                    txtBox = New System.Web.UI.WebControls.TextBox

                    txtBox.Width = New System.Web.UI.WebControls.Unit(longitudColumna)
                    txtBox.Height = New System.Web.UI.WebControls.Unit(longitudFila)
                    txtBox.TextMode = TextBoxMode.MultiLine
                    c.Controls.Add(txtBox)

                    Dim labelId As New System.Web.UI.WebControls.Label
                    labelId.Text = dsImpacto.TblImpacto(colum - 2).idImpacto
                    labelId.Visible = False
                    c.Controls.Add(labelId)

                    Dim labelImpacto As New System.Web.UI.WebControls.Label
                    labelImpacto.Text = dsImpacto.TblImpacto(colum - 2).valorImpacto
                    labelImpacto.Visible = False
                    c.Controls.Add(labelImpacto)


                    ' The color is looked up from the probability value shown in cell 1 and the
                    ' impact value of this column.
                    dsCriticidad = objSERV.ObtenerColorSemaforoRiesgoInherente(CInt(rowGV.Cells(1).Text), CInt(labelImpacto.Text), CInt(lblIdEmpresa.Text))

                    ' Any color word other than these four leaves the text box with its default
                    ' colors.
                    Select Case dsCriticidad.TblCriticidad(0).colorNivel

                        Case "rojo"
                            txtBox.BackColor = Drawing.Color.Red
                        Case "amarillo"
                            txtBox.BackColor = Drawing.Color.Yellow
                        Case "verde"
                            txtBox.BackColor = Drawing.Color.Green
                            txtBox.ForeColor = Drawing.Color.White
                        Case "naranja"
                            txtBox.BackColor = Drawing.Color.Orange

                    End Select

                    Dim ds As DataSet
                    ' Lists only the threats of this study that fall in this probability and
                    ' impact cell.
                    ds = dao.ConsultarAmenazasPorEstudio(CInt(lblIdEstudio.Text), CInt(rowGV.Cells(1).Text), CInt(labelImpacto.Text))

                    Dim lista As String = ""

                    For Each dr As DataRow In ds.Tables(0).Rows
                        ' Each id is prefixed with a line break, so the text starts with an empty
                        ' line.
                        lista = lista & vbCrLf & dr("idAmenaza")
                    Next
                    txtBox.Text = lista

                    txtBox.ReadOnly = True
                    txtBox.Font.Size = 12

                Next colum
                colum = 2
            End If
        Next

        ' Header texts are copied one cell to the left into the footer, so footer cell k gets
        ' header cell k+1. With 5 header cells, footer cells 0 to 3 get header texts 1 to 4.
        For colum = 1 To gvSemaforo.HeaderRow.Cells.Count - 1
            gvSemaforo.FooterRow.Cells(colum - 1).Text = gvSemaforo.HeaderRow.Cells(colum).Text
        Next colum
        ' The loop leaves colum equal to the cell count. Using the 5-cell example, it hides footer
        ' cell 4, which received no text.
        gvSemaforo.FooterRow.Cells(colum - 1).Visible = False
        ' The footer now carries the labels, so the header is hidden.
        gvSemaforo.HeaderRow.Visible = False

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Both ids are passed so the selection page can restore its context.
        Response.Redirect("SeleccionarReporteRI.aspx?IdEstudio=" + lblIdEstudio.Text + "&IdEmpresa=" + lblIdEmpresa.Text)
    End Sub

    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim ctrlColorRiesgo As Label
            ' The row's color word comes from the lblColor template label; cell 6 is the one
            ' colored.
            ctrlColorRiesgo = CType(e.Row.FindControl("lblColor"), Label)

            Select Case ctrlColorRiesgo.Text

                Case "rojo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(6).BackColor = Drawing.Color.Yellow
                Case "naranja"
                    e.Row.Cells(6).BackColor = Drawing.Color.Orange
                Case "verde"
                    e.Row.Cells(6).BackColor = Drawing.Color.Green
                    e.Row.Cells(6).ForeColor = Drawing.Color.White

            End Select

        End If

    End Sub
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The relative path is resolved from this page's folder.
        Dim ruta As String = "../Reportes/Etapa2/ReporteRiesgoInherentePorAmenaza.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text
        Response.Redirect(ruta)

    End Sub

End Class
