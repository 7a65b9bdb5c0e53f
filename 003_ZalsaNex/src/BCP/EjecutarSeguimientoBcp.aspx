<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecutarSeguimientoBcp.aspx.vb" Inherits="ZalsaNex.EjecutarSeguimientoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecutarSeguimientoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEjecutarSeguimientoAM" runat="server" Text="Ejecutar Seguimiento AM" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnEstadisticasAT" runat="server" Text="Estadisticas AT" />
    <asp:Button ID="btnGuardar" runat="server" Visible="false" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>
