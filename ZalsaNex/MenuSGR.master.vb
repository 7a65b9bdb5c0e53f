Imports Microsoft.VisualBasic
Imports System.Web.UI

Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Master page that keeps the IdEmpresa and IdEstudio query values available across postbacks.
''' </summary>
Public Class MenuSGR
    Inherits System.Web.UI.MasterPage

    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    ''' <summary>
    ''' Passed on to this master's own master page on first load.
    ''' </summary>
    Public Property ParametroAyuda As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Me.IsPostBack = False Then
            Me.Master.ParametroAyuda = Me.ParametroAyuda
            ' Converted implicitly from the query string, so a non-numeric value makes the
            ' assignment throw.
            If Not IsNothing(Me.Request("IdEmpresa")) Then
                idEmpresa = Me.Request("IdEmpresa")
            End If

            If Not IsNothing(Me.Request("IdEstudio")) Then
                idEstudio = Me.Request("IdEstudio")
                CargarNombreEstudio(idEstudio)
            End If


            ' The raw query values are kept in labels so later postbacks, whose request may lack
            ' them, can restore the ids below.
            Me.lblIdEmpresa.Text = Me.Request("IdEmpresa")
            Me.lblIdEstudio.Text = Me.Request("IdEstudio")

        End If

        ' Runs on every load, including postbacks, and overwrites the fields from the label text
        ' whenever that text is not empty.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = Me.lblIdEstudio.Text
        End If

    End Sub

    ''' <summary>
    ''' Returns idTipoEstudio from the first study row that CargarEstudio loads for the given id.
    ''' </summary>
    Private Function CargarNombreEstudio(ByVal codigoEstudio As Integer) As Object
        Dim dsEstudio As DsEstudio
        Dim SGRE1 As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsEstudio = SGRE1.CargarEstudio(codigoEstudio)
        Return dsEstudio.TblEstudio(0).idTipoEstudio
    End Function
End Class
