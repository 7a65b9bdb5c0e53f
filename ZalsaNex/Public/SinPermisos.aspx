<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SinPermisos.aspx.vb" Inherits="ZalsaNex.SinPermisos" MasterPageFile="~/LayoutExterno.Master" %>
<asp:Content ID="cSinPermisos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblNoPermisos" runat="server" CssClass="error" Text="No tiene permisos para ver esta página." /><br />
    <asp:HyperLink ID="hlLogin" runat="server" NavigateUrl="~/Login.aspx" Text="Volver al inicio de sesión" />
</asp:Content>
