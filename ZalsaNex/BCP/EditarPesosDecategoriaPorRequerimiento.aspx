<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarPesosDecategoriaPorRequerimiento.aspx.vb" Inherits="ZalsaNex.EditarPesosDecategoriaPorRequerimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarPesosDecategoriaPorRequerimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoria" />
    <asp:Label ID="lblRequerimiento" runat="server" Text="Requerimiento" />
    <asp:GridView ID="gvRequerimientos" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:GridView ID="gvCategorias" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:GridView ID="gvMatriz" runat="server" ShowHeaderWhenEmpty="true" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>
