Partial Class SesionIniciadaEnOtroEquipo

    '''<summary>
    '''lblNoSesionIniciadaOtroEquipo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoSesionIniciadaOtroEquipo As Global.System.Web.UI.WebControls.Label
End Class
