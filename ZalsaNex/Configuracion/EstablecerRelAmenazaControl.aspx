<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelAmenazaControl.aspx.vb" Inherits="ZalsaNex.EstablecerRelAmenazaControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelAmenazaControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEstablecerRelAmenazaControl" runat="server" Text="Establecer relación amenaza - control" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblRelacionExito" runat="server" CssClass="mensaje" Visible="false" />
    <asp:Label ID="lblAmenaza" runat="server" Text="Amenaza" /><br />
    <asp:Label ID="lblDescripcionAmenaza" runat="server" Text="" /><br />
    <asp:Label ID="lblNoControl" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaControl" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idControl" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="codigo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="nombreTipo" HeaderText="Tipo" />
            <asp:BoundField DataField="nombreClase" HeaderText="Clase" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEstablecerRelacion" runat="server" CommandName="ESTABLECER RELACION" CommandArgument='<%# Eval("idControl") %>' Text="Establecer relación" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
