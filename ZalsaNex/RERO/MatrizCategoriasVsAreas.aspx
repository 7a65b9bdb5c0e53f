<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MatrizCategoriasVsAreas.aspx.vb" Inherits="ZalsaNex.MatrizCategoriasVsAreas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMatrizCategoriasVsAreas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Reportes &gt; Matriz" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Matriz de categorías vs. áreas" /><br />
    <asp:Label ID="lblTitulo" runat="server" Text="Valor en moneda legal de los eventos por categoría" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCategoria" runat="server" Text="Columnas: categorías de riesgo" /><br />
    <asp:Label ID="lblArea" runat="server" Text="Filas: áreas" /><br />
    <asp:GridView ID="gvMatriz" runat="server" AutoGenerateColumns="true" ShowHeaderWhenEmpty="true" CssClass="grilla" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
