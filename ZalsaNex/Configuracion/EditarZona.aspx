<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarZona.aspx.vb" Inherits="ZalsaNex.EditarZona" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarZona" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdZona" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMantenimientoZona" runat="server" Text="Zona geográfica" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNombreZona" runat="server" Text="Nombre zona" /></div>
    <div><asp:TextBox ID="txtNombreZona" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvNombreZona" runat="server" ControlToValidate="txtNombreZona" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblCodigo" runat="server" Text="Código" /></div>
    <div><asp:TextBox ID="txtCodigo" runat="server" /></div>
    <div><asp:Button ID="btnAgregarZona" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtraZona" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
