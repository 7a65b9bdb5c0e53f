<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarActivoRERO.aspx.vb" Inherits="ZalsaNex.EditarActivoRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarActivoRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Activos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblMantenimientoActivos" runat="server" Text="Nuevo activo impactado" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDescripcionActivo" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDescripcionActivo" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcionActivo" runat="server" ControlToValidate="txtDescripcionActivo" ErrorMessage="Escriba la descripción del activo." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcionActivo" runat="server" ControlToValidate="txtDescripcionActivo" Display="Dynamic" />
    <asp:Label ID="lblValor" runat="server" Text="Valor" /><br />
    <asp:TextBox ID="txtValor" runat="server" MaxLength="18" />
    <asp:RequiredFieldValidator ID="rfvValor" runat="server" ControlToValidate="txtValor" ErrorMessage="Escriba el valor del activo." Display="Dynamic" />
    <asp:Label ID="lblValorObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvValorActivo" runat="server" ControlToValidate="txtValor" Display="Dynamic" />
    <asp:Button ID="btnAgregarActivo" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
