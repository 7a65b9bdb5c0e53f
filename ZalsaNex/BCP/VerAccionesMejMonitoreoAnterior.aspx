<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAccionesMejMonitoreoAnterior.aspx.vb" Inherits="ZalsaNex.VerAccionesMejMonitoreoAnterior" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAccionesMejMonitoreoAnterior" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoAccionesAnteriores" runat="server" Visible="false" Text="No Acciones Anteriores" />
    <asp:GridView ID="gvListaAcciones" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnEstadisticasAT" runat="server" Visible="false" Text="Estadisticas AT" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
