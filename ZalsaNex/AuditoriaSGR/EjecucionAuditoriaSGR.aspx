<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecucionAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.EjecucionAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecucionAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Auditoría del SGR" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgCumplimientoControles" runat="server" AlternateText="Cumplimiento de controles" /></td>
            <td><asp:LinkButton ID="lnkCumplimientoControles" runat="server" Text="Cumplimiento de controles" /></td>
            <td><asp:Label ID="lblCumplimientoControles" runat="server" Text="Cumplimiento de los controles de las amenazas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgCumplimientoNormas" runat="server" AlternateText="Cumplimiento de normas" /></td>
            <td><asp:LinkButton ID="lnkCumplimientoNormas" runat="server" Text="Cumplimiento de normas" /></td>
            <td><asp:Label ID="lblCumplimientoNormas" runat="server" Text="Cumplimiento de las normas por capítulo" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
