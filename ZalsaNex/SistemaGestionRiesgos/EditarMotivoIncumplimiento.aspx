<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMotivoIncumplimiento.aspx.vb" Inherits="ZalsaNex.EditarMotivoIncumplimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMotivoIncumplimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdMotivoIncumplimiento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdGuia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Motivo de incumplimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMantenimientoMotivoIncumplimiento" runat="server" Text="Motivo de incumplimiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" /><br />
    <asp:Label ID="lblDescripcionMotivo" runat="server" Text="Motivo" />
    <asp:TextBox ID="txtDescripcionMotivo" runat="server" TextMode="MultiLine" />
    <asp:RequiredFieldValidator ID="rfvDescripcionMotivo" runat="server" ControlToValidate="txtDescripcionMotivo" ErrorMessage="El motivo es obligatorio." Display="Dynamic" CssClass="error" /><br />
    <asp:Button ID="btnAgregarMotivo" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroMotivo" runat="server" Text="Agregar otro motivo" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" Visible="false" CausesValidation="false" />
</asp:Content>
