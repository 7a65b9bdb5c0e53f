<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMotEstadoBcp.aspx.vb" Inherits="ZalsaNex.EditarMotEstadoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMotEstadoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdMotivoEstadoAccionBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblSelecciondo" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblMantenimientoMotivoEstadoAM" runat="server" Text="Mantenimiento Motivo Estado AM" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblDatosAccionMejoramiento" runat="server" />
    <asp:Label ID="lblDescripcionMotivo" runat="server" Text="Descripcion Motivo" />
    <asp:TextBox ID="txtDescripcionMotivo" runat="server" />
    <asp:RequiredFieldValidator ID="rfvDescripcionMotivo" runat="server" ControlToValidate="txtDescripcionMotivo" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Button ID="btnAgregarMotivo" runat="server" Text="Agregar Motivo" />
    <asp:Button ID="btnAdicionarOtroMotivo" runat="server" CausesValidation="false" Visible="false" Text="Adicionar Otro Motivo" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
