<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarAgenteRERO.aspx.vb" Inherits="ZalsaNex.EditarAgenteRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarAgenteRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Agentes generadores" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreE" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento" /><br />
    <asp:Label ID="lblEditarAgenteGenerador" runat="server" Text="Nuevo agente generador" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblTipoAgente" runat="server" Text="Tipo de agente" /><br />
    <asp:RadioButtonList ID="rbtnTipoAgente" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="True" Text="Interno" /><asp:ListItem Value="False" Text="Externo" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoAGente" runat="server" ControlToValidate="rbtnTipoAgente" ErrorMessage="Seleccione el tipo de agente." Display="Dynamic" />
    <asp:Label ID="lblSeleccionTipoAgente" runat="server" Text="*" /><br />
    <asp:Label ID="lblAgente" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtAgente" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvNombre" runat="server" ControlToValidate="txtAgente" ErrorMessage="Escriba el nombre del agente." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDescripcionAgente" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDescripcionAgente" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:CustomValidator ID="cvDetalleAgente" runat="server" ControlToValidate="txtDescripcionAgente" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="" /><br />
    <asp:Label ID="lblCodigo" runat="server" Text="Código" /><br />
    <asp:TextBox ID="txtCodigo" runat="server" MaxLength="50" /><br />
    <asp:Button ID="btnAceptar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
