<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarSubcategoria.aspx.vb" Inherits="ZalsaNex.EditarSubcategoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarSubcategoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdSubcategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Mantenimiento &gt; Subcategorías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Subcategoría de riesgo" /><br />
    <asp:Label ID="lblMantenimientoOficina" runat="server" Text="Datos de la subcategoría" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblCategoria" runat="server" Text="" /><br />
    <asp:Label ID="lblNombreCategoria" runat="server" Text="" /><br />
    <asp:Label ID="lblDescripcionSubcategoria" runat="server" Text="Nombre" /><br />
    <asp:TextBox ID="txtDescripcionSubcategoria" runat="server" MaxLength="100" />
    <asp:RequiredFieldValidator ID="rfvDescripcionSubcategoria" runat="server" ControlToValidate="txtDescripcionSubcategoria" ErrorMessage="Escriba el nombre de la subcategoría." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleSubcategoria" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDescripcionDetallada" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleSubcategoria" runat="server" ControlToValidate="txtDescripcionDetallada" ErrorMessage="Escriba la descripción de la subcategoría." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcionDetallada" runat="server" ControlToValidate="txtDescripcionDetallada" Display="Dynamic" />
    <asp:Button ID="btnAgregar" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtro" runat="server" Visible="false" CausesValidation="false" Text="Adicionar otra" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
