<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ResponderGuiaBcp.aspx.vb" Inherits="ZalsaNex.ResponderGuiaBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cResponderGuiaBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCrtica" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblNoMonitoreo" runat="server" Visible="false" Text="No Monitoreo" />
    <asp:Label ID="lblArea" runat="server" />
    <asp:Label ID="lblOficina" runat="server" />
    <asp:Label ID="lblOficinaNoMonitoreada" runat="server" Text="Oficina No Monitoreada" />
    <table id="tblListaActividades" runat="server"><tr><td></td></tr></table>
    <asp:Label ID="lblActividades" runat="server" />
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
    <table id="tblRequerimientos" runat="server" Visible="false"><tr><td></td></tr></table>
    <asp:Label ID="lblRequerimiento" runat="server" Text="Requerimiento" />
    <asp:GridView ID="gvRequerimientosRespuesta" runat="server" AutoGenerateColumns="true" CssClass="grilla" />
    <asp:Button ID="btnVolverDos" runat="server" Visible="false" Text="Volver Dos" />
</asp:Content>
