<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionVistaConsolidadoRiesgo.aspx.vb" Inherits="ZalsaNex.SeleccionVistaConsolidadoRiesgo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionVistaConsolidadoRiesgo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <h2>Consolidado de riesgo</h2>
    <div>Empresa: <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div>Clase de riesgo:
        <asp:RadioButtonList ID="rblClaseRiesgo" runat="server" RepeatDirection="Horizontal">
            <asp:ListItem Value="1" Text="Riesgo inherente" Selected="True" />
            <asp:ListItem Value="2" Text="Riesgo residual" />
        </asp:RadioButtonList></div>
    <div>Vista:
        <asp:RadioButtonList ID="rblVista" runat="server" RepeatDirection="Horizontal">
            <asp:ListItem Value="1" Text="General" Selected="True" />
            <asp:ListItem Value="2" Text="Por tipo de proceso" />
        </asp:RadioButtonList></div>
    <div>Tipo de proceso: <asp:DropDownList ID="ddlTipoProceso" runat="server" /></div>
    <div><asp:Label ID="lblMensaje" runat="server" Text="" ForeColor="Red" /></div>
    <div><asp:Button ID="btnContinuar" runat="server" Text="Continuar" /></div>
</asp:Content>
