<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarIncidente.aspx.vb" Inherits="ZalsaNex.EditarIncidente" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarIncidente" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdIncidenteSeguridad" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Incidente de seguridad" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblMantenimientoIncidente" runat="server" Text="Incidente de seguridad" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblEstudioAmenaza" runat="server" Text="Amenaza" /><asp:Label ID="lblDescripcionAmenaza" runat="server" /><br />
    <asp:Label ID="lblDescripcionIncidente" runat="server" Text="Descripción del incidente" />
    <asp:TextBox ID="txtDescripcionIncidente" runat="server" TextMode="MultiLine" MaxLength="2000" />
    <asp:RequiredFieldValidator ID="rfvDescripcionIncidente" runat="server" ControlToValidate="txtDescripcionIncidente" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" />
    <asp:CustomValidator ID="cvDescripcionIncidente" runat="server" ControlToValidate="txtDescripcionIncidente" Display="Dynamic" CssClass="error" />
    <br />
    <asp:Button ID="btnAgregarIncidente" runat="server" Text="Guardar" />
    <asp:Button ID="btnAdicionarOtroIncidente" runat="server" Text="Adicionar otro" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
