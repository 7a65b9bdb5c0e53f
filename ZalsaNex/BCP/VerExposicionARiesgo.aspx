<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerExposicionARiesgo.aspx.vb" Inherits="ZalsaNex.VerExposicionARiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerExposicionARiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:BotonActividadProceso ID="bapExpoRiesgoTipoArea" runat="server" />
    <uc:BotonActividadProceso ID="bapExpoRiesgoArea" runat="server" />
    <uc:BotonActividadProceso ID="bapExpoRiesgoActividad" runat="server" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
