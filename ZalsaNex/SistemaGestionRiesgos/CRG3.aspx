<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CRG3.aspx.vb" Inherits="ZalsaNex.ConsolidadoReportesEtapa4" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCRG3" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblOpcion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Reportes de la etapa" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.9" /></div>
    <div><asp:Label ID="lblAmenazasEstudio" runat="server" Text="Reportes de la etapa 4" /></div>
    <div><asp:Label ID="lblSeleccionElemento" runat="server" Text="Seleccione el elemento por el que desea ver los reportes" /></div>
    <div><asp:DropDownList ID="drpReportes" runat="server" AutoPostBack="true">
        <asp:ListItem Value="2" Text="Categorías de riesgo" />
        <asp:ListItem Value="3" Text="Áreas organizacionales" />
        <asp:ListItem Value="4" Text="Escenarios" />
        <asp:ListItem Value="5" Text="Estudio" />
    </asp:DropDownList>
        <asp:Button ID="btnVer" runat="server" Text="Ver" CausesValidation="false" /></div>
    <div><asp:RadioButtonList ID="rblCategorias" runat="server" Visible="false">
        <asp:ListItem Value="2" Text="Protección existente por categoría de riesgo y amenaza" />
        <asp:ListItem Value="3" Text="Resumen de PE y RR de las áreas agrupadas por categorías" />
        <asp:ListItem Value="4" Text="Resumen de PE y RR de las áreas agrupadas por categorías (detalle)" />
        <asp:ListItem Value="5" Text="Resumen de PE y RR de los escenarios agrupados por categorías" />
        <asp:ListItem Value="6" Text="Resumen de PE y RR de los escenarios agrupados por categorías (detalle)" />
        <asp:ListItem Value="7" Text="Lista de controles por categoría de riesgo" />
        <asp:ListItem Value="8" Text="Estadísticas por clase de control" />
        <asp:ListItem Value="9" Text="Estadísticas por tipo de control" />
    </asp:RadioButtonList></div>
    <div><asp:RadioButtonList ID="rblAreas" runat="server" Visible="false">
        <asp:ListItem Value="2" Text="Protección existente por área organizacional y amenaza" />
        <asp:ListItem Value="3" Text="Resumen de PE y RR de las categorías agrupadas por áreas" />
        <asp:ListItem Value="4" Text="Resumen de PE y RR de las categorías agrupadas por áreas (detalle)" />
        <asp:ListItem Value="5" Text="Resumen de PE y RR de los escenarios agrupados por áreas" />
        <asp:ListItem Value="6" Text="Resumen de PE y RR de los escenarios agrupados por áreas (detalle)" />
        <asp:ListItem Value="7" Text="Lista de controles por área organizacional" />
        <asp:ListItem Value="8" Text="Estadísticas por clase de control" />
        <asp:ListItem Value="9" Text="Estadísticas por tipo de control" />
    </asp:RadioButtonList></div>
    <div><asp:RadioButtonList ID="rblEscenarios" runat="server" Visible="false">
        <asp:ListItem Value="2" Text="Protección existente por escenario y amenaza" />
        <asp:ListItem Value="3" Text="Resumen de PE y RR de las áreas agrupadas por escenarios" />
        <asp:ListItem Value="4" Text="Resumen de PE y RR de las áreas agrupadas por escenarios (detalle)" />
        <asp:ListItem Value="5" Text="Resumen de PE y RR de las categorías agrupadas por escenarios" />
        <asp:ListItem Value="6" Text="Resumen de PE y RR de las categorías agrupadas por escenarios (detalle)" />
        <asp:ListItem Value="7" Text="Lista de controles por escenario" />
        <asp:ListItem Value="8" Text="Estadísticas por clase de control" />
        <asp:ListItem Value="9" Text="Estadísticas por tipo de control" />
    </asp:RadioButtonList></div>
    <div><asp:RadioButtonList ID="rblEstudio" runat="server" Visible="false">
        <asp:ListItem Value="2" Text="Lista de controles del estudio" />
        <asp:ListItem Value="3" Text="Estadísticas de controles por clase" />
        <asp:ListItem Value="4" Text="Estadísticas de controles por tipo" />
    </asp:RadioButtonList></div>
    <div><asp:Button ID="btnReporteCategoria" runat="server" Text="Ver reporte" CausesValidation="false" Visible="false" />
        <asp:Button ID="btnReporteArea" runat="server" Text="Ver reporte" CausesValidation="false" Visible="false" />
        <asp:Button ID="btnReporteEscenario" runat="server" Text="Ver reporte" CausesValidation="false" Visible="false" />
        <asp:Button ID="btnReporteEstudio" runat="server" Text="Ver reporte" CausesValidation="false" Visible="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
