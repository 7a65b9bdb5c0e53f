<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ManteniemientoParaCumplimientoNormas.aspx.vb" Inherits="ZalsaNex.ManteniemientoParaCumplimientoNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cManteniemientoParaCumplimientoNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Mantenimiento para el cumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgMantEscenario" runat="server" AlternateText="Capítulos" /></td>
            <td><asp:LinkButton ID="lnkMantEscenario" runat="server" Text="Capítulos" /></td>
            <td><asp:Label ID="lblMantEscenario" runat="server" Text="Capítulos que agrupan las normas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgMantNormas" runat="server" AlternateText="Normas" /></td>
            <td><asp:LinkButton ID="lnkMantNormas" runat="server" Text="Normas" /></td>
            <td><asp:Label ID="lblMantNormas" runat="server" Text="Normas de cada capítulo" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
