<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarControlesPorMotivoIncumplimiento.aspx.vb" Inherits="ZalsaNex.ListarControlesPorMotivoIncumplimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarControlesPorMotivoIncumplimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMotivoIncumplimientoSgr" runat="server" Style="display:none" />
    <asp:Label ID="lblIdHallazgoCumplimientoControl" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenazaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Resultados / Hallazgos / Controles por motivo" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Controles incumplidos por el motivo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatos" runat="server" /><br />
    <asp:Label ID="lblDatosMotivo" runat="server" />
    <asp:GridView ID="gvControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Código" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="nombreCargoEjecutor" HeaderText="Ejecutor" />
            <asp:BoundField DataField="nombreCargoSupervisor" HeaderText="Supervisor" />
            <asp:BoundField DataField="respuesta" HeaderText="Respuesta" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
