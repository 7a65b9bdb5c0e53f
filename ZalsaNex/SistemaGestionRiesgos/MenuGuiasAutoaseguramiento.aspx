<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MenuGuiasAutoaseguramiento.aspx.vb" Inherits="ZalsaNex.MenuGuiasAutoaseguramiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMenuGuiasAutoaseguramiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblGenerarGuias" runat="server" Text="Guías de autoaseguramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapSeleccionarOficinas" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapResponderGuiaAutoaseguramiento" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapImprimirGuiaDiligenciada" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapAnalisisIncumplimientos" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
