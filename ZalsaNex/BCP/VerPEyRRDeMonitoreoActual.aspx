<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerPEyRRDeMonitoreoActual.aspx.vb" Inherits="ZalsaNex.VerPEyRRDeMonitoreoActual" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerPEyRRDeMonitoreoActual" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblPerfilPEyRR" runat="server" Text="Perfil PEy RR" />
    <uc:BotonActividadProceso ID="bapPEyRRPorTipoArea" runat="server" />
    <uc:BotonActividadProceso ID="bapPEyRRPorArea" runat="server" />
    <uc:BotonActividadProceso ID="bapPEyRRPorEscenario" runat="server" />
    <uc:BotonActividadProceso ID="bapPEyRRPorCategoria" runat="server" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
