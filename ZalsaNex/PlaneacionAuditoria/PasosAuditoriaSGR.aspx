<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PasosAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.PasosAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPasosAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría / Pasos de la auditoría" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblFechaNoValida" runat="server" Visible="false" ForeColor="Red" Text="La fecha de la auditoría no puede ser anterior a hoy." />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table id="tblAbrirAuditoria" runat="server" visible="false">
        <tr><td colspan="2"><asp:Label ID="lblAbrirNuevaAuditoria" runat="server" Text="Abrir una nueva auditoría: elija su fecha" /></td></tr>
        <tr><td><asp:DropDownList ID="drpFechaAuditoria" runat="server" AutoPostBack="true" /></td>
            <td><asp:Calendar ID="cdFechaAperAuditoria" runat="server" Visible="false" /></td></tr>
        <tr><td colspan="2"><asp:Button ID="btnGuardar" runat="server" Text="Guardar" Visible="false" />
            <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" Visible="false" /></td></tr>
    </table>
    <table>
        <tr><td id="tdAuditoriaActual" runat="server" visible="false" colspan="3">Auditoría actual:
            <asp:Label ID="lblFechaAperturaAuditoria" runat="server" />
            <asp:Label ID="lblFechaAuditoria" runat="server" /></td></tr>
        <tr><td><asp:ImageButton ID="imgPlaneacion" runat="server" AlternateText="Planeación" /></td>
            <td><asp:LinkButton ID="lnkPlaneacion" runat="server" Text="Planeación" /></td>
            <td><asp:Label ID="lblPlaneacion" runat="server" Text="Objetivos, alcance y memorando de planeación" /></td></tr>
        <tr><td><asp:ImageButton ID="imgVerificarCumplimiento" runat="server" AlternateText="Ejecución" /></td>
            <td><asp:LinkButton ID="lnkEjecucion" runat="server" Text="Ejecución" /></td>
            <td><asp:Label ID="lblVerificarCumplimiento" runat="server" Text="Verificación del cumplimiento de controles y normas" /></td></tr>
        <tr><td><asp:ImageButton ID="imgNormas" runat="server" AlternateText="Comunicación de resultados" /></td>
            <td><asp:LinkButton ID="lnkComunicResult" runat="server" Text="Comunicación de resultados" /></td>
            <td><asp:Label ID="lblNormas" runat="server" Text="Resultados e informe de auditoría" /></td></tr>
        <tr><td><asp:ImageButton ID="imgSeguimiento" runat="server" AlternateText="Seguimiento" /></td>
            <td><asp:LinkButton ID="lnkSeguimiento" runat="server" Text="Seguimiento" /></td>
            <td><asp:Label ID="lblSeguimiento" runat="server" Text="Planes de tratamiento y de mejoramiento" /></td></tr>
    </table>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
