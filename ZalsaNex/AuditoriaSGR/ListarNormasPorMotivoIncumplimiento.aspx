<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarNormasPorMotivoIncumplimiento.aspx.vb" Inherits="ZalsaNex.ListarNormasPorMotivoIncumplimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarNormasPorMotivoIncumplimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMotivoIncumplimientoSgr" runat="server" Style="display:none" />
    <asp:Label ID="lblIdHallazgoCumplimientoNorma" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapituloOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados de normas / Hallazgos / Normas por motivo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Normas incumplidas por el motivo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosOficina" runat="server" /><br />
    <asp:Label ID="lblDatosCapitulo" runat="server" /><br />
    <asp:Label ID="lblDatosMotivo" runat="server" />
    <asp:GridView ID="gvNormas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idNorma" HeaderText="Código" />
            <asp:BoundField DataField="descripcionNorma" HeaderText="Norma" />
            <asp:BoundField DataField="respuesta" HeaderText="Respuesta" />
            <asp:BoundField DataField="comentario" HeaderText="Motivo" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
