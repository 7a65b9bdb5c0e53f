<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="RegistroEventoOperativo.aspx.vb" Inherits="ZalsaNex.RegistroEventoOperativo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cRegistroEventoOperativo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Evento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Registro de evento de riesgo operativo" /><br />
    <asp:Label ID="lblAdmonEmpresa" runat="server" Text="Registre el evento en tres partes:" /><br />
    <asp:ImageButton ID="imgInformacionGeneral" runat="server" AlternateText="Informacion general" />
    <asp:LinkButton ID="lnkInformacionGeneral" runat="server" Text="Información general" />
    <asp:ImageButton ID="imgLinea_Area_Categoria" runat="server" AlternateText="Linea_area_categoria" />
    <asp:LinkButton ID="lnkLinea_Area_Categoria" runat="server" Text="Línea operativa, área y subcategorías" />
    <asp:ImageButton ID="imgPUC_Productos" runat="server" AlternateText="Puc_productos" />
    <asp:LinkButton ID="lnkPUC_Productos" runat="server" Text="Cuentas PUC y productos" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
