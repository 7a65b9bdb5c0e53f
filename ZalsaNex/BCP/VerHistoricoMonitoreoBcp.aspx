<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerHistoricoMonitoreoBcp.aspx.vb" Inherits="ZalsaNex.VerHistoricoMonitoreoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerHistoricoMonitoreoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:BotonActividadProceso ID="bapPEyRR" runat="server" />
    <uc:BotonActividadProceso ID="bapExpoRiesgo" runat="server" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
