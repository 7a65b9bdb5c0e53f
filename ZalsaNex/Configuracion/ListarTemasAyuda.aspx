<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarTemasAyuda.aspx.vb" Inherits="ZalsaNex.ListarTemasAyuda" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarTemasAyuda" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <h2>Temas de ayuda</h2>
    <asp:TreeView ID="tvAyuda" runat="server" ExpandDepth="FullyExpand" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
</asp:Content>
