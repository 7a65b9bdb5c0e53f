<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarNorma.aspx.vb" Inherits="ZalsaNex.EditarNorma" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarNorma" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdNorma" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Norma" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" />
    <table>
        <tr><td><asp:Label ID="lblDescripcion" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcion" runat="server" MaxLength="200" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtDescripcion" Text="Este campo es obligatorio." Display="Dynamic" />
                <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /></td></tr>
        <tr><td><asp:Label ID="lblDetalle" runat="server" Text="Detalle" /></td>
            <td><asp:TextBox ID="txtDetalle" runat="server" TextMode="MultiLine" MaxLength="1000" Rows="4" Columns="60" />
                <asp:RequiredFieldValidator ID="rfvDetalle" runat="server" ControlToValidate="txtDetalle" Text="Este campo es obligatorio." Display="Dynamic" />
                <asp:CustomValidator ID="cvDetalle" runat="server" ControlToValidate="txtDetalle" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblCapitulo" runat="server" Text="Capítulo" /></td>
            <td><asp:DropDownList ID="drpCapitulo" runat="server" />
                <asp:RequiredFieldValidator ID="rfvCapitulo" runat="server" ControlToValidate="drpCapitulo" Text="Este campo es obligatorio." Display="Dynamic" /></td></tr>
    </table>
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Text="Agregar otro" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" Visible="false" />
</asp:Content>
