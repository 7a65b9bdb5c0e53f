<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarEstadoAccionMejBcp.aspx.vb" Inherits="ZalsaNex.SeleccionarEstadoAccionMejBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarEstadoAccionMejBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" Text="Datos Actividad" />
    <table id="tblAcciones" runat="server"><tr><td></td></tr></table>
    <asp:GridView ID="gvAcciones" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
