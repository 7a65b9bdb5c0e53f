<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarEstadoAccionTratamiento.aspx.vb" Inherits="ZalsaNex.SeleccionarEstadoAccionTratamiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarEstadoAccionTratamiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Ejecutar el seguimiento" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblSeleccionarEstado" runat="server" Text="Estado de la acción de tratamiento" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblAccionTratamiento" runat="server" Text="" /></div>
    <div><asp:TextBox ID="txtDescripcion" runat="server" ReadOnly="true" /></div>
    <div><asp:Label ID="lblEstado" runat="server" Text="Estado" /></div>
    <div><asp:DropDownList ID="drpEstadosAT" runat="server" AutoPostBack="true" /></div>
</asp:Content>
