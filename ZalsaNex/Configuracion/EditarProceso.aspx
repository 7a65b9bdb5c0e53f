<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarProceso.aspx.vb" Inherits="ZalsaNex.EditarProceso" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarProceso" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdProcesoEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEventoOperativo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreE" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblEditarProceso" runat="server" Text="Proceso" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblProceso" runat="server" Text="Proceso" /></div>
    <div><asp:TextBox ID="txtProceso" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtProceso" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDescripcionObligatoria" runat="server" Text="*" /></div>
    <div><asp:Label ID="lblDetalleProceso" runat="server" Text="Detalle proceso" /></div>
    <div><asp:TextBox ID="txtDetalleProceso" runat="server" TextMode="MultiLine" MaxLength="1000" /></div>
    <div><asp:RequiredFieldValidator ID="rfvDetalleProceso" runat="server" ControlToValidate="txtDetalleProceso" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblDetalleObligatorio" runat="server" Text="*" /></div>
    <div><asp:CustomValidator ID="cvDetalleProceso" runat="server" ControlToValidate="txtDetalleProceso" ErrorMessage="Valor no válido" Text="Valor no válido" Display="Dynamic" ValidateEmptyText="false" /></div>
    <div><asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="" /></div>
    <div><asp:Label ID="lblTipoProceso" runat="server" Text="Tipo proceso" /></div>
    <div><asp:DropDownList ID="drpTipoProceso" runat="server" /></div>
    <div><asp:RequiredFieldValidator ID="rfvTipoProceso" runat="server" ControlToValidate="drpTipoProceso" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" /></div>
    <div><asp:Label ID="lblMacroproceso" runat="server" Text="Macroproceso" /></div>
    <div><asp:DropDownList ID="drpMacroproceso" runat="server" /></div>
    <div><asp:Button ID="btnAceptar" runat="server" Text="Aceptar" /></div>
    <div><asp:Button ID="btnAdicionarOtro" runat="server" Visible="false" Text="Agregar otro" CausesValidation="false" /></div>
    <div><asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
