<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarMacroproceso.aspx.vb" Inherits="ZalsaNex.EditarMacroproceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarMacroproceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdMacroproceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdTipoMacroproceso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblDeficionMacroprocesos" runat="server" Text="Deficion macroprocesos" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblDescripcionMacroproceso" runat="server" Text="Descripcion macroproceso" /></div>
    <div><asp:TextBox ID="txtDescripcionMacroproceso" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescripcionMacroproceso" runat="server" ControlToValidate="txtDescripcionMacroproceso" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDetalleMacroproceso" runat="server" Text="Detalle macroproceso" /></div>
    <div><asp:TextBox ID="txtDetalleMacroproceso" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:CustomValidator ID="cvDetalleMacroproceso" runat="server" ControlToValidate="txtDetalleMacroproceso" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidateEmptyText="false" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDetalleMacroproceso" runat="server" ControlToValidate="txtDetalleMacroproceso" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblObjetivo" runat="server" Text="Objetivo" /></div>
    <div><asp:TextBox ID="txtObjetivo" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:Label ID="lblResponsable" runat="server" Text="Responsable" /></div>
    <div><asp:TextBox ID="txtResponsable" runat="server" /></div>
    <div><asp:Button ID="btnAgregarMacroproceso" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnAdicionarOtroMacro" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
