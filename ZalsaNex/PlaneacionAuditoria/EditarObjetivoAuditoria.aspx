<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarObjetivoAuditoria.aspx.vb" Inherits="ZalsaNex.EditarObjetivoAuditoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarObjetivoAuditoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdObjetivoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Objetivo de auditoría" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" />
    <table>
        <tr><td><asp:Label ID="lblObjetivoAud" runat="server" Text="Objetivo" /></td>
            <td><asp:TextBox ID="txtObjetivo" runat="server" MaxLength="200" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtObjetivo" Text="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblDetalleObjetivo" runat="server" Text="Detalle" /></td>
            <td><asp:TextBox ID="txtDetalleObjetivo" runat="server" TextMode="MultiLine" MaxLength="1000" Rows="4" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDetalle" runat="server" ControlToValidate="txtDetalleObjetivo" Text="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblDetalleOblig" runat="server" Text="*" />
                <asp:CustomValidator ID="cvDetalleObjetivo" runat="server" ControlToValidate="txtDetalleObjetivo" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="Máximo 1000 caracteres" /></td></tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Text="Agregar otro" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" Visible="false" />
</asp:Content>
