<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="UCErroresLogicaNegocio.ascx.vb" Inherits="ZalsaNex.UCErroresLogicaNegocio" %>
<asp:DataList ID="lstErrores" runat="server" CssClass="error">
    <ItemTemplate><%# Eval("Descripcion") %></ItemTemplate>
</asp:DataList>
