<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarActivo.aspx.vb" Inherits="ZalsaNex.EditarActivo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarActivo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdActivo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblMensaje" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeCambio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Activos impactados" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMantenimientoActivos" runat="server" Text="Mantenimiento de activos impactados" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblDescripcionActivo" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcionActivo" runat="server" MaxLength="200" TextMode="MultiLine" />
                <asp:RequiredFieldValidator ID="rfvDescripcionActivo" runat="server" ControlToValidate="txtDescripcionActivo" Display="Dynamic" Text="*" ErrorMessage="La descripción es obligatoria." />
                <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="(obligatorio)" />
                <asp:CustomValidator ID="cvDescripcionActivo" runat="server" ControlToValidate="txtDescripcionActivo" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblValor" runat="server" Text="Valor" /></td>
            <td><asp:TextBox ID="txtValor" runat="server" MaxLength="20" />
                <asp:RequiredFieldValidator ID="rfvValor" runat="server" ControlToValidate="txtValor" Display="Dynamic" Text="*" ErrorMessage="El valor es obligatorio." />
                <asp:Label ID="lblValorObligatorio" runat="server" Text="(obligatorio)" />
                <asp:CustomValidator ID="cvValorActivo" runat="server" ControlToValidate="txtValor" Display="Dynamic" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsEditarActivo" runat="server" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAgregarActivo" runat="server" Text="Agregar" />
    <asp:Button ID="btnAdicionarOtroActivo" runat="server" Text="Adicionar otro" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
