Option Strict On
Option Explicit On


Partial Public Class EjecutarSeguimiento

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblIdMonitoreo As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblIdPlanMejoramientoGeneral As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblTipoPlan As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblRutaCuatro As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblRutaSiete As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label

    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label

    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label

    Protected WithEvents drpEscenarios As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents drpAmenazas As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents drpEfectividades As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents drpEstadosRiesgo As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents gvListaAcciones As Global.System.Web.UI.WebControls.GridView

    Protected WithEvents btnGuardar As Global.System.Web.UI.WebControls.Button

    Protected WithEvents btnEstadisticasAT As Global.System.Web.UI.WebControls.Button

    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button
End Class
