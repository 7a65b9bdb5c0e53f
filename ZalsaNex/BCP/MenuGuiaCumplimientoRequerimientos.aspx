<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MenuGuiaCumplimientoRequerimiento.aspx.vb" Inherits="ZalsaNex.MenuGuiaCumplimientoRequerimientos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMenuGuiaCumplimientoRequerimientos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <uc:BotonActividadProceso ID="bapSeleccionarOficinas" runat="server" />
    <uc:BotonActividadProceso ID="bapResponderGuiaCumplimiento" runat="server" />
    <uc:BotonActividadProceso ID="bapImprimirGuiaDiligenciada" runat="server" />
    <uc:BotonActividadProceso ID="bapAnalisisIncumplimientos" runat="server" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
