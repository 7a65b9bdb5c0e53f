<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MantenimientoRERO.aspx.vb" Inherits="ZalsaNex.MantenimientoRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cMantenimientoRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: Empresas &gt; RERO &gt; Mantenimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Mantenimiento RERO" /><br />
    <asp:Label ID="lblElementosRERO" runat="server" Text="Elementos de RERO" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:ImageButton ID="imgCategoria" runat="server" AlternateText="Categoria" />
    <asp:LinkButton ID="lnkUrlCategoria" runat="server" Text="Categorías" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categorías y subcategorías de riesgo" /><br />
    <asp:ImageButton ID="imgDivisas" runat="server" AlternateText="Divisas" />
    <asp:LinkButton ID="lnkDivisas" runat="server" Text="Divisas" />
    <asp:Label ID="lblDivisas" runat="server" Text="Monedas" /><br />
    <asp:ImageButton ID="imgLineaOperativa" runat="server" AlternateText="Linea operativa" />
    <asp:LinkButton ID="lnkLineaOperativa" runat="server" Text="Líneas operativas" />
    <asp:Label ID="lblLineaOperativa" runat="server" Text="Líneas de negocio" /><br />
    <asp:ImageButton ID="imgPUC" runat="server" AlternateText="Puc" />
    <asp:LinkButton ID="lnkPUC" runat="server" Text="Cuentas PUC" />
    <asp:Label ID="lblPUC" runat="server" Text="Plan único de cuentas" /><br />
    <asp:ImageButton ID="imgProductoServicio" runat="server" AlternateText="Producto servicio" />
    <asp:LinkButton ID="lnkProductoServicio" runat="server" Text="Productos y servicios" />
    <asp:Label ID="lblProductoServicio" runat="server" Text="Productos y servicios de la empresa" /><br />
    <asp:ImageButton ID="imgTipoPerdida" runat="server" AlternateText="Tipo perdida" />
    <asp:LinkButton ID="lnkTipoPerdida" runat="server" Text="Tipos de pérdida" />
    <asp:Label ID="lblTipoPerdida" runat="server" Text="Tipos de pérdida" /><br />
    <asp:ImageButton ID="imgPistasAuditoria" runat="server" AlternateText="Pistas auditoria" />
    <asp:LinkButton ID="lnkUrlPistasAuditoria" runat="server" Text="Pistas de auditoría" />
    <asp:Label ID="lblPistasAuditoria" runat="server" Text="Cambios hechos en RERO" /><br />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
