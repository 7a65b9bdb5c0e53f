<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarSegmento.aspx.vb" Inherits="ZalsaNex.EditarSegmento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarSegmento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAgente" runat="server" Style="display:none" />
    <asp:Label ID="lblIdSegmento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Elementos SGR &gt; Agentes generadores &gt; Segmentos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarSegmento" runat="server" Text="Segmento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <table>
        <tr><td><asp:Label ID="lblAgenteG" runat="server" Text="Agente generador" /></td>
            <td><asp:Label ID="lblNombreAgente" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblSegmento" runat="server" Text="Nombre" /></td>
            <td><asp:TextBox ID="txtSegmento" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="rfvNombre" runat="server" ControlToValidate="txtSegmento" Display="Dynamic" Text="El nombre es obligatorio." />
                <asp:Label ID="lblNombreObligatorio" runat="server" Text="(obligatorio)" /></td></tr>
        <tr><td><asp:Label ID="lblDescripcionSegmento" runat="server" Text="Descripción" /></td>
            <td><asp:TextBox ID="txtDescripcionSegmento" runat="server" MaxLength="500" TextMode="MultiLine" />
                <asp:CustomValidator ID="cvDetalleSegmento" runat="server" ControlToValidate="txtDescripcionSegmento" Display="Dynamic" />
                <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="(máximo 500 caracteres)" /></td></tr>
    </table>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnAdicionarOtroSegmento" runat="server" Text="Adicionar otro" CausesValidation="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
