<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelCategoriaAmenaza.aspx.vb" Inherits="ZalsaNex.EstablecerRelCategoriaAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelCategoriaAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEstablecerRelCategoriaAmenaza" runat="server" Text="Establecer relación categoría de riesgo - amenaza" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblRelacionExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblRiesgo" runat="server" Text="Categoría de riesgo" /><br />
    <asp:Label ID="lblDescripcionRiesgo" runat="server" Text="" /><br />
    <asp:Label ID="lblCodigoNoValido" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblNoAmenaza" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenaza" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="detalleAmenaza" HeaderText="Detalle" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEstablecerRelacion" runat="server" CommandName="ESTABLECER RELACION" CommandArgument='<%# Eval("idAmenaza") %>' Text="Establecer relación" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" /><br />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal" ValidationGroup="Buscar"><asp:ListItem Value="codigo" Text="Código" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" ErrorMessage="Seleccione un criterio de búsqueda" Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio de búsqueda" /><br />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
