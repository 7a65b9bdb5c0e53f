<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarActividadCritica.aspx.vb" Inherits="ZalsaNex.EditarActividadCritica" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarActividadCritica" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreE" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:Label ID="lblActividad" runat="server" Text="Actividad" />
    <asp:TextBox ID="txtActividad" runat="server" />
    <asp:RequiredFieldValidator ID="rfvDescripcion" runat="server" ControlToValidate="txtActividad" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatoria" runat="server" Text="Descripcion Obligatoria" />
    <asp:Label ID="lblDetalleActividad" runat="server" Text="Detalle Actividad" />
    <asp:TextBox ID="txtDetalleActividad" runat="server" TextMode="MultiLine" Rows="3" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalle" runat="server" ControlToValidate="txtDetalleActividad" ErrorMessage="Este campo es obligatorio." Display="Dynamic" />
    <asp:Label ID="lblDetalleOblig" runat="server" Text="Detalle Oblig" />
    <asp:CustomValidator ID="cvDetalleActividad" runat="server" ControlToValidate="txtDetalleActividad" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="Maximo Caracter Detalle" />
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnModificar" runat="server" CausesValidation="false" Text="Modificar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" CausesValidation="false" Text="Adicionar Otro" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Visible="false" Text="Volver" />
</asp:Content>
