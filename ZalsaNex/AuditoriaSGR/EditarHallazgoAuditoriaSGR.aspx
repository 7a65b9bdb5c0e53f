<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarHallazgoAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.EditarHallazgoAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarHallazgoAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblidHallazgoCumplimientoControl" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenazaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados / Hallazgos / Editar hallazgo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Hallazgo de auditoría" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblDescripcionHallazgo" runat="server" Text="Hallazgo" /><asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /></td>
            <td><asp:TextBox ID="txtDescripcion" runat="server" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" Display="Dynamic" ErrorMessage="Este campo es obligatorio." /></td></tr>
        <tr><td><asp:Label ID="lblDetalleHallazgo" runat="server" Text="Detalle *" /></td>
            <td><asp:TextBox ID="txtDetalle" runat="server" TextMode="MultiLine" Rows="4" Columns="60" MaxLength="1000" />
                <asp:RequiredFieldValidator ID="rfvDetalleObjetivo" runat="server" ControlToValidate="txtDetalle" Display="Dynamic" ErrorMessage="Este campo es obligatorio." />
                <asp:CustomValidator ID="cvDetalleHallazgo" runat="server" ControlToValidate="txtDetalle" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="Máximo 1000 caracteres." /></td></tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Text="Agregar otro" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
