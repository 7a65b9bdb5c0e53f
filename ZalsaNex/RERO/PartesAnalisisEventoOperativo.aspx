<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PartesAnalisisEventoOperativo.aspx.vb" Inherits="ZalsaNex.PartesAnalisisEventoOperativo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPartesAnalisisEventoOperativo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativoConsulta" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Análisis" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento de riesgo operativo" /><br />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Analice el evento en tres partes:" /><br />
    <asp:ImageButton ID="imgSeleccionProceso" runat="server" AlternateText="Seleccion proceso" />
    <asp:LinkButton ID="lnkSeleccionProceso" runat="server" Text="Proceso, amenaza y elementos asociados" />
    <asp:ImageButton ID="imgIntervencionTerceros" runat="server" AlternateText="Intervencion terceros" />
    <asp:LinkButton ID="lnkIntervencionTerceros" runat="server" Text="Intervención de terceros y controles" />
    <asp:ImageButton ID="imgRecomendaciones" runat="server" AlternateText="Recomendaciones" />
    <asp:LinkButton ID="lnkRecomendaciones" runat="server" Text="Recomendaciones" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
