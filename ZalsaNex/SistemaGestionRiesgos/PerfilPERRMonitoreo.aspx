<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PerfilPERRMonitoreo.aspx.vb" Inherits="ZalsaNex.PerfilPERRMonitoreo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPerfilPERRMonitoreo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Protección existente y riesgo residual" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblPerfilPEyRR" runat="server" Text="Resultados del monitoreo: protección existente y riesgo residual" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapAmenazasSinControles" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPEyRRPorArea" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPEyRRPorOficina" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPEyRRPorEscenario" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPEyRRPorCategoria" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPerfilRiesgoPorCategoria" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapHistoricosMonitoreos" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
