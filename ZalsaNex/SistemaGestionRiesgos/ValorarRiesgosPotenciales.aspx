<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ValorarRiesgosPotenciales.aspx.vb" Inherits="ZalsaNex.ValorarRiesgosPotenciales" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cValorarRiesgosPotenciales" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Metodología &gt; Etapa 2" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblValorarRiesgosPotenciales" runat="server" Text="Valorar los riesgos potenciales" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapClasesDeRiesgosAplicables" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPriorizarClasesRiesgo" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapIdentificarRiesgosCriticos" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapAsignarAmenzasARiesgos" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapDocumentacionAmenazas" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapReportesRiesgoInherente" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapPerfilRiesgoInherente" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapSeleccionarAlternativaTratamientoAmenaza" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
