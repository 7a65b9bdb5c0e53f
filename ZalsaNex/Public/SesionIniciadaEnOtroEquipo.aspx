<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SesionIniciadaEnOtroEquipo.aspx.vb" Inherits="ZalsaNex.SesionIniciadaEnOtroEquipo" MasterPageFile="~/LayoutExterno.Master" %>
<asp:Content ID="cSesionOtroEquipo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <span class="error">Su sesión se inició en otro equipo y esta sesión fue cerrada.</span><br />
    <asp:HyperLink ID="hlLogin" runat="server" NavigateUrl="~/Login.aspx" Text="Volver al inicio de sesión" />
</asp:Content>
