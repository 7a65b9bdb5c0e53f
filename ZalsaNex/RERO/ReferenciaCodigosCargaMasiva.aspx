<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReferenciaCodigosCargaMasiva.aspx.vb" Inherits="ZalsaNex.ReferenciaCodigosCargaMasiva" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReferenciaCodigosCargaMasiva" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Códigos para carga masiva" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Códigos para carga masiva" /><br />
    <asp:Label ID="lblElementosRERO" runat="server" Text="Consulte los códigos que usa el archivo de importación de eventos." /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:ImageButton ID="imgArea" runat="server" AlternateText="Area" />
    <asp:LinkButton ID="lnkUrlArea" runat="server" Text="Áreas" />
    <asp:Label ID="lblArea" runat="server" Text="Códigos de las áreas organizacionales" /><br />
    <asp:ImageButton ID="imgAgente" runat="server" AlternateText="Agente" />
    <asp:LinkButton ID="lnkUrlAgente" runat="server" Text="Agentes generadores" />
    <asp:Label ID="lblAgente" runat="server" Text="Códigos de los agentes generadores" /><br />
    <asp:ImageButton ID="imgActivo" runat="server" AlternateText="Activo" />
    <asp:LinkButton ID="lnkUrlActivo" runat="server" Text="Activos" />
    <asp:Label ID="lblActivo" runat="server" Text="Códigos de los activos impactados" /><br />
    <asp:ImageButton ID="imgVulnerabilidad" runat="server" AlternateText="Vulnerabilidad" />
    <asp:LinkButton ID="lnkUrlVulnerabilidad" runat="server" Text="Vulnerabilidades" />
    <asp:Label ID="lblVulnerabilidad" runat="server" Text="Códigos de las vulnerabilidades" /><br />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
