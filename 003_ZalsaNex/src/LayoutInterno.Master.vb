''' <summary>
''' The master page of the internal pages (MenuSGR is nested in it).
''' </summary>
Public Class LayoutInterno
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' The help topic parameter of the page shown (TemaAyuda.parametro), set by the pages.
    ''' </summary>
    Public Property ParametroAyuda As String

End Class
