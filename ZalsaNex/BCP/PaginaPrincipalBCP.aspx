<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PaginaPrincipalBCP.aspx.vb" Inherits="ZalsaNex.PaginaPrincipalBCP" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPaginaPrincipalBCP" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <asp:ImageButton ID="imgMantenimientoBCP" runat="server" AlternateText="Mantenimiento BCP" />
    <asp:LinkButton ID="lnkMantenimientoBCP" runat="server" Text="Mantenimiento BCP" />
    <asp:Label ID="lblMantenimientoBCP" runat="server" Text="Mantenimiento BCP" />
    <asp:ImageButton ID="imgMonitoreoBCP" runat="server" AlternateText="Monitoreo BCP" />
    <asp:LinkButton ID="lnkMonitoreoBCP" runat="server" Text="Monitoreo BCP" />
    <asp:Label ID="lblMonitoreoBCP" runat="server" Text="Monitoreo BCP" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
