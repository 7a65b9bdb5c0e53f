<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEventosOcurridosPorAmenaza.aspx.vb" Inherits="ZalsaNex.ListarEventosOcurridosPorAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEventosOcurridosPorAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Análisis &gt; Eventos por amenaza" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Eventos analizados con la misma amenaza" /><br />
    <asp:Label ID="lblTituloPaso" runat="server" Text="Eventos de la misma categoría analizados con esta amenaza" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblNoEvento" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaEventos" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:BoundField DataField="idEventoOperativo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionEvento" HeaderText="Evento" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEventoOperativo") %>' Text="Ver análisis" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
