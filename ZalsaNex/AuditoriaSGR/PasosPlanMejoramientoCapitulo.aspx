<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PasosPlanMejoramientoCapitulo.aspx.vb" Inherits="ZalsaNex.PasosPlanMejoramientoCapitulo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPasosPlanMejoramientoCapitulo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento del incumplimiento de normas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Plan de mejoramiento del incumplimiento de normas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:ImageButton ID="imgDefinicionPlan" runat="server" AlternateText="Definición del plan" /></td>
            <td><asp:LinkButton ID="lnkDefinicionPlan" runat="server" Text="Definición del plan" /></td>
            <td><asp:Label ID="lblDefinicionPlan" runat="server" Text="Acciones de mejoramiento de los capítulos con normas incumplidas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgPlaneacionSeguimiento" runat="server" AlternateText="Planeación del seguimiento" /></td>
            <td><asp:LinkButton ID="lnkPlaneacionSeguimiento" runat="server" Text="Planeación del seguimiento" /></td>
            <td><asp:Label ID="lblPlaneacionSeguimiento" runat="server" Text="Responsables y fechas del seguimiento de las acciones" /></td></tr>
        <tr><td><asp:ImageButton ID="imgEjecucionSeguimiento" runat="server" AlternateText="Ejecución del seguimiento" /></td>
            <td><asp:LinkButton ID="lnkEjecucionSeguimiento" runat="server" Text="Ejecución del seguimiento" /></td>
            <td><asp:Label ID="lblEjecucionSeguimiento" runat="server" Text="Estado de avance de las acciones de mejoramiento" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
