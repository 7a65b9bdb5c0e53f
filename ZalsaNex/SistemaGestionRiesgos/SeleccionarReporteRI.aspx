<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarReporteRI.aspx.vb" Inherits="ZalsaNex.SeleccionarReporteRI" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarReporteRI" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdPagina" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Reportes de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblMedicionRiesgoInherente" runat="server" Text="Medición del riesgo inherente" /></div>
    <div><asp:Label ID="lblSeleccionReporteRI" runat="server" Text="Seleccione el reporte de riesgo inherente que desea ver" /></div>
    <div><asp:RadioButtonList ID="rblReporteRI" runat="server">
        <asp:ListItem Value="1" Text="Riesgo inherente por categoría de riesgo" />
        <asp:ListItem Value="2" Text="Riesgo inherente por área organizacional" />
        <asp:ListItem Value="3" Text="Riesgo inherente por escenario" />
        <asp:ListItem Value="4" Text="Riesgo inherente por amenaza" />
    </asp:RadioButtonList></div>
    <div><asp:RequiredFieldValidator ID="rfvSeleccionReporte" runat="server" ControlToValidate="rblReporteRI" ErrorMessage="Debe seleccionar un reporte" Display="Dynamic" EnableClientScript="false" /></div>
    <div><asp:Button ID="btnAceptar" runat="server" Text="Aceptar" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
