<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotivosEstadoAccion.aspx.vb" Inherits="ZalsaNex.SeleccionarMotivosEstadoAccion" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotivosEstadoAccion" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Seleccionar Motivo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosAccion" runat="server" Visible="false" />
    <asp:Label ID="lblMotivosEstado" runat="server" Text="Motivos Estado" />
    <asp:Label ID="lblNoMotivo" runat="server" Visible="false" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
