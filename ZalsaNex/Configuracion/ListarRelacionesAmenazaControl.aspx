<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarRelacionesAmenazaControl.aspx.vb" Inherits="ZalsaNex.ListarRelacionesAmenazaControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarRelacionesAmenazaControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblRelacionesAmenazaControl" runat="server" Text="Controles de la amenaza" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblAmenaza" runat="server" Text="Amenaza" /><br />
    <asp:Label ID="lblDescripcionAmenaza" runat="server" Text="" /><br />
    <asp:Label ID="lblNoRelacion" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaRelAmenazaControl" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idAmenazaControl" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEliminarRelacion" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idAmenazaControl") %>' Text="Eliminar relación" CausesValidation="false" OnClientClick="return confirm('¿Está seguro de eliminar el registro?');" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEstablecerRelacion" runat="server" Text="Establecer relación" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
