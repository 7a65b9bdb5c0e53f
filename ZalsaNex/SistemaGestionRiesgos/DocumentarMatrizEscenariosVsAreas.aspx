<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DocumentarMatrizEscenariosVsAreas.aspx.vb" Inherits="ZalsaNex.DocumentarMatrizEscenariosVsAreas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDocumentarMatrizEscenariosVsAreas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblMapaRiesgos" runat="server" Text="Matriz de escenarios vs áreas organizacionales" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblArea" runat="server" Text="Áreas organizacionales" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="Escenarios" /></div>
    <div><asp:GridView ID="gvMatriz" runat="server" CssClass="matriz">
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
