<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarFrecuenciaEjecucionControl.aspx.vb" Inherits="ZalsaNex.EditarFrecuenciaEjecucionControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarFrecuenciaEjecucionControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdFrecuenciaAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Frecuencias de ejecución de controles" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" /><br />
    <asp:Label ID="lblMantenimientoFrecuenciaAplicacion" runat="server" Text="Frecuencia de ejecución de controles" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblNombreFrecuenciaAplicacion" runat="server" Text="Nombre" />
    <br /><asp:TextBox ID="txtNombreFrecuenciaAplicacion" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvFrecuenciaAplicacion" runat="server" ControlToValidate="txtNombreFrecuenciaAplicacion" Display="Dynamic" Text="Este campo es obligatorio." />
    <asp:Label ID="lblValidacion" runat="server" Text="(obligatorio)" />
    <br />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
