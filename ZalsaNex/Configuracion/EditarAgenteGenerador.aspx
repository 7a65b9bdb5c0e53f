<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAgenteGenerador.aspx.vb" Inherits="ZalsaNex.EditarAgenteGenerador" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAgenteGenerador" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAgente" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Agentes generadores" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreE" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarAgenteGenerador" runat="server" Text="Agente generador" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblTipoAgente" runat="server" Text="Tipo de agente" /></td>
            <td><asp:RadioButtonList ID="rbtnTipoAgente" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="True" Text="Interno" />
                    <asp:ListItem Value="False" Text="Externo" />
                </asp:RadioButtonList>
                <asp:RequiredFieldValidator ID="rfvTipoAGente" runat="server" ControlToValidate="rbtnTipoAgente" Display="Dynamic" Text="Seleccione el tipo de agente." />
                <asp:Label ID="lblSeleccionTipoAgente" runat="server" Text="(obligatorio)" /></td></tr>
        <tr><td><asp:Label ID="lblAgente" runat="server" Text="Nombre" /></td>
            <td><asp:TextBox ID="txtAgente" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvNombre" runat="server" ControlToValidate="txtAgente" Display="Dynamic" Text="El nombre es obligatorio." />
                <asp:Label ID="lblNombreObligatorio" runat="server" Text="(obligatorio)" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcionAgente" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcionAgente" runat="server" MaxLength="500" TextMode="MultiLine" />
                <asp:CustomValidator ID="cvDetalleAgente" runat="server" ControlToValidate="txtDescripcionAgente" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="(máximo 500 caracteres)" /></td></tr>
        <tr><td><asp:Label ID="lblCodigo" runat="server" Text="Código" /></td>
            <td><asp:TextBox ID="txtCodigo" runat="server" MaxLength="20" /></td></tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnAdicionarOtroAgente" runat="server" Text="Adicionar otro" CausesValidation="false" />
    <asp:Button ID="btnSegmentos" runat="server" Text="Segmentos" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
