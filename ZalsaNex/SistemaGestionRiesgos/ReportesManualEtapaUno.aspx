<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesManualEtapaUno.aspx.vb" Inherits="ZalsaNex.ReportesManualEtapaUno" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesManualEtapaUno" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Etapa 1" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblNomEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Manual de administración de riesgos: etapa 1, marco de referencia" /></h2>
    <ul class="manual">
        <li><asp:ImageButton ID="imgCaracterizacion" runat="server" AlternateText="Caracterización" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlCaracterizacion" runat="server" Text="Caracterización" CausesValidation="false" />
            <asp:Label ID="lblCaracterizacion" runat="server" /></li>
        <li><asp:ImageButton ID="imgFicha" runat="server" AlternateText="Ficha técnica" CausesValidation="false" />
            <asp:LinkButton ID="lnkUrlFicha" runat="server" Text="Ficha técnica" CausesValidation="false" />
            <asp:Label ID="lblFicha" runat="server" /></li>
    </ul>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
