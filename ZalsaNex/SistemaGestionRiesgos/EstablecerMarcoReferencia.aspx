<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerMarcoReferencia.aspx.vb" Inherits="ZalsaNex.EstablecerMarcoReferencia" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerMarcoReferencia" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Metodología &gt; Etapa 1" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEstablecerMarcoReferencia" runat="server" Text="Establecer el marco de referencia" /></h2>
    <ol class="etapas">
        <li><uc:BotonActividadProceso ID="bapCaracterizacionEstudio" runat="server" /></li>
        <li><uc:BotonActividadProceso ID="bapIngresarDatosFicha" runat="server" /></li>
    </ol>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
