<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PaginaRERO.aspx.vb" Inherits="ZalsaNex.PaginaRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPaginaRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: Empresas &gt; RERO" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Riesgo operativo (RERO)" /><br />
    <asp:Label ID="lblAdmonEmpresa" runat="server" Text="Seleccione la opción a la que desea ingresar." /><br />
    <asp:ImageButton ID="imgMantenimientoRERO" runat="server" AlternateText="Mantenimiento rero" />
    <asp:LinkButton ID="lnkMantenimientoRERO" runat="server" Text="Mantenimiento RERO" />
    <asp:Label ID="lblMantenimientoRERO" runat="server" Text="Categorías, cuentas PUC, divisas, líneas operativas, productos y tipos de pérdida" /><br />
    <asp:ImageButton ID="imgCodCargaMasiva" runat="server" AlternateText="Cod carga masiva" />
    <asp:LinkButton ID="lnkCodCargaMasiva" runat="server" Text="Códigos para carga masiva" />
    <asp:Label ID="lblCodCargaMasiva" runat="server" Text="Listas de referencia de códigos para importar eventos" /><br />
    <asp:ImageButton ID="imgImportacionDatosRERO" runat="server" AlternateText="Importacion datos rero" />
    <asp:LinkButton ID="lnkImportacionDatosRERO" runat="server" Text="Importación de datos RERO" />
    <asp:Label ID="lblImportacionDatosRERO" runat="server" Text="Carga masiva de eventos de riesgo operativo" /><br />
    <asp:ImageButton ID="imgRegistroEvento" runat="server" AlternateText="Registro evento" />
    <asp:LinkButton ID="lnkRegistroEvento" runat="server" Text="Registro de eventos" />
    <asp:Label ID="lblRegistroEvento" runat="server" Text="Registrar, analizar e inactivar eventos de riesgo operativo" /><br />
    <asp:ImageButton ID="imgReportes" runat="server" AlternateText="Reportes" />
    <asp:LinkButton ID="lnkReportes" runat="server" Text="Reportes" />
    <asp:Label ID="lblReportes" runat="server" Text="Reportes de eventos de riesgo operativo" /><br />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
