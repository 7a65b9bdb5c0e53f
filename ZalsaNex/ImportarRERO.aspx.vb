' Imports an uploaded Excel sheet into a table chosen from those registered in
' CargadorMasivo.hashTablas with a CargaMasiva value of 2, and lists the plain fields that table
' expects. Page_Load fills the dropdown and reads Tabla and IdEmpresa from the query string only
' on the first request, but rebinds the field grid from the current selection on every request.
' The company id survives postbacks only through lblIdEmpresa's text, because page fields start
' fresh on each request. Changing the table redirects with fresh query values, and the upload
' handler turns load errors into messages in ucErroresLN.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Core.Estructura
Imports Com.Alvozo.Core.CargaMasiva
Imports Com.Alvozo.Core.CargaMasiva.Excepcion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocioImpl

Partial Public Class ImportarRERO
    Inherits BasePage

    Private nombreTabla As String
    Private idEmpresa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nombreTabla = ""
        If Not IsPostBack Then
            Me.CargarCombos()
            If Not IsNothing(Request("Tabla")) Then
                nombreTabla = Request("Tabla")
                Try
                    ' Assigning a value that is not in the list throws, so an unknown Tabla falls
                    ' back to the first entry.
                    Me.drpTabla.SelectedValue = nombreTabla
                Catch ex As Exception
                    Me.drpTabla.SelectedIndex = 0
                End Try
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws on a non-numeric IdEmpresa.
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            Me.lblIdEmpresa.Text = CStr(idEmpresa)
            If Not IsNothing(Session("paginaVolver")) Then
                lblVolver.Text = CStr(Session("paginaVolver"))
            Else
                btnVolver.Visible = False
            End If
        End If
        ' This runs on every request, so the upload handler always uses the table currently shown
        ' in the dropdown.
        nombreTabla = drpTabla.SelectedValue
        Me.CargarTablaCampos(nombreTabla)
        Me.lblExito.Visible = False
        Me.ucErroresLN.Visible = False
        ' The label text is the only copy of the id that persists across postbacks, so the field
        ' is restored from it here.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarCombos()
        Dim hash As Dictionary(Of String, Tabla) = CargadorMasivo.hashTablas
        Dim enumerator As Dictionary(Of String, Tabla).Enumerator = hash.GetEnumerator
        While enumerator.MoveNext
            If enumerator.Current.Value.CargaMasiva = 2 Then
                Dim comboItem As ListItem = New ListItem(enumerator.Current.Key, enumerator.Current.Key)
                drpTabla.Items.Add(comboItem)
            End If
        End While
        ' The default table is whichever qualifying entry the dictionary enumerates first.
        Me.drpTabla.SelectedIndex = 0
    End Sub


    Private Sub CargarTablaCampos(ByVal nombreTabla As String)
        ' The name must be a key of hashTablas, because Item throws for a missing key.
        Dim tablaSeleccionada As Tabla = CargadorMasivo.hashTablas.Item(nombreTabla)
        Dim camposLista As ArrayList = New ArrayList
        For Each campoTabla As Campo In tablaSeleccionada.Campos
            If TypeOf (campoTabla) Is CampoNormal Then
                AgregarCampoALista(CType(campoTabla, CampoNormal), camposLista)
            ElseIf TypeOf (campoTabla) Is CampoReferencia Then
                ObtenerCamposNormales(CType(campoTabla, CampoReferencia), camposLista)
            End If
        Next
        gvCamposTabla.DataSource = camposLista
        gvCamposTabla.DataBind()
    End Sub

    ''' <summary>
    ''' Deduplicates by NombreAlias, so the first field added under an alias wins. For example, a
    ''' second field named Codigo reached through a reference is skipped.
    ''' </summary>
    Private Sub AgregarCampoALista(ByVal c As CampoNormal, ByVal lista As ArrayList)
        Dim existe As Boolean = False
        For Each cLista As CampoNormal In lista
            If cLista.NombreAlias = c.NombreAlias Then
                existe = True
            End If
        Next
        If Not existe Then
            lista.Add(c)
        End If
    End Sub

    ''' <summary>
    ''' Walks reference fields depth-first through nested CamposCruce and adds their plain fields to
    ''' the caller's list. The returned list is that same list.
    ''' </summary>
    Private Function ObtenerCamposNormales(ByVal c As CampoReferencia, ByVal camposLista As ArrayList) As ArrayList
        For Each campoCruce As Campo In c.CamposCruce
            If TypeOf campoCruce Is CampoNormal Then
                AgregarCampoALista(CType(campoCruce, CampoNormal), camposLista)
            ElseIf TypeOf (campoCruce) Is CampoReferencia Then
                ObtenerCamposNormales(CType(campoCruce, CampoReferencia), camposLista)
            End If
        Next
        Return camposLista
    End Function

    Protected Sub btnCargar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCargar.Click
        ' A blank sheet name stops the upload and shows a localized message.
        If txtNombreHoja.Text = "" Then
            Dim exceptionNombreHoja As New ExceptionLogicaNegocio
            Dim error1 As New ErrorLogicaNegocio
            error1.Descripcion = String.Format(CStr(GetLocalResourceObject("txtNombreHoja")))
            exceptionNombreHoja.agregarError(error1)
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(exceptionNombreHoja)
            Exit Sub
        End If

        ' Subir el archivo al servidor
        If fuArchivo.FileName = "" Then
            ' With no file chosen, the handler returns without any message.
            Exit Sub
        Else

            Dim rutaArchivo As String = Nothing
            Try

                ' If saving fails, rutaArchivo stays Nothing, so the Finally block deletes only a
                ' file that was actually created.
                rutaArchivo = WebCambios.GuardarArchivoTemporal(Me.fuArchivo, True)
                Dim cargador As CargadorMasivo = New CargadorMasivo
                Dim tipo As TipoArchivo = TipoArchivo.Excel
                ' The sheet name has to be on the loader's context before CargarDatos reads the
                ' file.
                cargador.ctx.NombreHojaExcel = txtNombreHoja.Text
                cargador.CargarDatos(rutaArchivo, tipo, nombreTabla)
                Me.lblExito.Visible = True
                Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            Catch ex As ExceptionCargaMasiva
                Dim exceptionLN As New ExceptionLogicaNegocio
                For Each errorCarga As ErrorCargaMasiva In ex.getListaErrores
                    Dim errorLN As New ErrorLogicaNegocio
                    errorLN.Descripcion = errorCarga.Descripcion
                    exceptionLN.agregarError(errorLN)
                Next
                Me.ucErroresLN.Visible = True
                Me.ucErroresLN.llenarErrores(exceptionLN)
            Finally
                If rutaArchivo IsNot Nothing Then
                    WebCambios.BorrarArchivoTemporal(rutaArchivo)
                End If
            End Try
        End If

    End Sub

    Protected Sub drpTabla_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpTabla.SelectedIndexChanged
        ' A fresh GET runs the first-request branch again, which selects the new table and keeps
        ' the company id.
        Response.Redirect("ImportarRERO.aspx?Tabla=" & drpTabla.SelectedValue & "&IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaRERO.aspx" & "?IdEmpresa=" & CStr(idEmpresa))
    End Sub

End Class
