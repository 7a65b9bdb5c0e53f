<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEmpresas.aspx.vb" Inherits="ZalsaNex.ListarEmpresas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEmpresas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <h2><asp:Label ID="lblListadoEmpresas" runat="server" Text="Empresas" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblSeleccionEmpresa" runat="server" Text="Seleccione una empresa y el módulo al que desea ingresar." />
    <asp:GridView ID="gvEmpresa" runat="server" AutoGenerateColumns="false" DataKeyNames="IdEmpresa" CssClass="grilla">
        <Columns>
            <asp:CommandField ShowSelectButton="true" SelectText="Seleccionar" />
            <asp:BoundField DataField="IdEmpresa" HeaderText="Id" />
            <asp:BoundField DataField="NombreEmpresa" HeaderText="Empresa" />
            <asp:BoundField DataField="Relacion" HeaderText="Relación" />
        </Columns>
    </asp:GridView>
    <table>
        <tr><td><asp:ImageButton ID="imgModuloAdmonUsuarios" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloAdmonUsuarios" runat="server" Text="Seguridad" /></td>
            <td><asp:Label ID="lblModuloAdmonUsuarios" runat="server" Text="Usuarios, perfiles y sesiones" /></td></tr>
        <tr><td><asp:ImageButton ID="imgSModuloConfiguracion" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloConfiguracion" runat="server" Text="Configuración" /></td>
            <td><asp:Label ID="lblModuloConfiguracion" runat="server" Text="Elementos de configuración de la empresa" /></td></tr>
        <tr><td><asp:ImageButton ID="imgModuloSGR" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloSGR" runat="server" Text="Sistema de gestión de riesgos" /></td>
            <td><asp:Label ID="lblModuloSGR" runat="server" Text="Estudios de riesgo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgModuloConsolidado" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloConsolidado" runat="server" Text="Consolidado de riesgo" /></td>
            <td><asp:Label ID="lblModuloConsolidado" runat="server" Text="Riesgo inherente y residual consolidado" /></td></tr>
        <tr><td><asp:ImageButton ID="imgModuloRERO" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloRERO" runat="server" Text="RERO" /></td>
            <td><asp:Label ID="lblModuloRERO" runat="server" Text="Eventos de riesgo operativo" /></td></tr>
        <tr><td><asp:ImageButton ID="imgModuloBCP" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloBCP" runat="server" Text="BCP" /></td>
            <td><asp:Label ID="lblModuloBCP" runat="server" Text="Continuidad del negocio" /></td></tr>
        <tr><td><asp:ImageButton ID="imgModuloAuditoria" runat="server" Visible="false" /></td>
            <td><asp:LinkButton ID="lnkUrlModuloAuditoria" runat="server" Text="Auditoría" /></td>
            <td><asp:Label ID="lblModuloAuditoria" runat="server" Text="Auditorías del SGR" /></td></tr>
    </table>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
</asp:Content>
