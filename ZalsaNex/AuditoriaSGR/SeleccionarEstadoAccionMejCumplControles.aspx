<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarEstadoAccionMejCumplControles.aspx.vb" Inherits="ZalsaNex.SeleccionarEstadoAccionMejCumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarEstadoAccionMejCumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdplanuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Estado de la acción" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblSeleccionarEstadoAM" runat="server" Text="Estado de la acción de tratamiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblAmenaza" runat="server" /><br />
    <asp:Label ID="lblAccionTratamiento" runat="server" />
    <table>
        <tr><td><asp:Label ID="lblEstadoAccionTratamiento" runat="server" Text="Estado" /></td>
            <td><asp:DropDownList ID="drpEstadosAT" runat="server" AutoPostBack="true" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcion" runat="server" Text="Acción" /></td>
            <td><asp:TextBox ID="txtDescripcion" runat="server" ReadOnly="true" Columns="60" /></td></tr>
        <tr><td><asp:Label ID="lblDetalle" runat="server" Text="Detalle" /></td>
            <td><asp:TextBox ID="txtDetalle" runat="server" ReadOnly="true" TextMode="MultiLine" Rows="3" Columns="60" /></td></tr>
        <tr><td><asp:Label ID="lblComentario" runat="server" Text="Comentario" /></td>
            <td><asp:TextBox ID="txtComentario" runat="server" TextMode="MultiLine" Rows="3" Columns="60" MaxLength="1000" />
                <asp:CustomValidator ID="cvComentario" runat="server" ControlToValidate="txtComentario" Display="Dynamic" /></td></tr>
    </table>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
