<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRelacionesCategoriaAmenaza.aspx.vb" Inherits="ZalsaNex.ListarRelacionesCategoriaAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRelacionesCategoriaAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblRelacionesCatRiesgoAmenaza" runat="server" Text="Amenazas de la categoría de riesgo" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblRiesgo" runat="server" Text="Categoría de riesgo" /><br />
    <asp:Label ID="lblDescripcionRiesgo" runat="server" Text="" /><br />
    <asp:Label ID="lblNoRelacion" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaRelCategoriaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idRiesgoAmenaza" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="detalleAmenaza" HeaderText="Detalle" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminarRelacion" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idRiesgoAmenaza") %>' Text="Eliminar relación" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEstablecerRelacion" runat="server" Text="Establecer relación" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
