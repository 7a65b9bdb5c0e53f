<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaSeis.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaSeis" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaSeis" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 6" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 6, guías de autocontrol" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgControlesAutomaticos" runat="server" AlternateText="Controles automáticos" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlControlesAutomaticos" runat="server" Text="Controles automáticos" CausesValidation="false" />
            <asp:Label ID="lblControlesAutomaticos" runat="server" /></li>
        <li><asp:ImageButton ID="imgControlesManuales" runat="server" AlternateText="Controles manuales" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlControlesManuales" runat="server" Text="Controles manuales" CausesValidation="false" />
            <asp:Label ID="lblControlesManuales" runat="server" /></li>
        <li><asp:ImageButton ID="imgResponsablesDeControles" runat="server" AlternateText="Responsables de controles" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlResponsablesDeControles" runat="server" Text="Responsables de controles" CausesValidation="false" />
            <asp:Label ID="lblResponsablesDeControles" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
