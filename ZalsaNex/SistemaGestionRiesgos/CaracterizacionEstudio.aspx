<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CaracterizacionEstudio.aspx.vb" Inherits="ZalsaNex.CaracterizacionEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCaracterizacionEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
</asp:Content>
