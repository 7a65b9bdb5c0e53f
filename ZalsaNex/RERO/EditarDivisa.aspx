<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarDivisa.aspx.vb" Inherits="ZalsaNex.EditarDivisa" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarDivisa" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdDivisa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Divisas" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Divisa" /><br />
    <asp:Label ID="lblAdicionDivisa" runat="server" Text="Datos de la divisa" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblNombreDivisa" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtNombreDivisa" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvNombreDivisa" runat="server" ControlToValidate="txtNombreDivisa" ErrorMessage="Escriba el nombre de la divisa." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="(*) Campos obligatorios" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionar" runat="server" Visible="false" CausesValidation="false" Text="Adicionar otra" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
