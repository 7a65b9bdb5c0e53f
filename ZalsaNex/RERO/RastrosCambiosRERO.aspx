<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="RastrosCambiosRERO.aspx.vb" Inherits="ZalsaNex.RastrosCambiosRERO" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cRastrosCambiosRERO" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcionPorFecha" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcionPorUsuario" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="" />
    <table><tr><td><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></td><td><asp:Label ID="lblNombreEmpresa" runat="server" /></td></tr></table>
    <asp:Label ID="lblPaso" runat="server" Text="" />
    <h2><asp:Label ID="lblRastrosCambiosEmp" runat="server" Text="Cambios en la configuración de RERO" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblFechaNoValida" runat="server" CssClass="error" Text="La fecha final no puede ser posterior a hoy." Visible="false" />
    <asp:Label ID="lblRangoFechaNoValido" runat="server" CssClass="error" Visible="false" />
    <p><asp:Label ID="lblSeleccionCriterios" runat="server" Text="Seleccione el elemento, la operación y, si lo desea, el periodo o los usuarios." /></p>
    <table>
        <tr><td><asp:Label ID="lblElementos" runat="server" Text="Elemento:" /></td>
            <td><asp:DropDownList ID="drpElementos" runat="server">
                    <asp:ListItem Value="EventoOperativo">Eventos de riesgo operativo</asp:ListItem>
                    <asp:ListItem Value="CuentaPuc">Cuentas PUC</asp:ListItem>
                    <asp:ListItem Value="Divisa">Divisas</asp:ListItem>
                    <asp:ListItem Value="LineaOperativa">Líneas operativas</asp:ListItem>
                    <asp:ListItem Value="TipoPerdida">Tipos de pérdida</asp:ListItem>
                    <asp:ListItem Value="ProductoYServicio">Productos y servicios</asp:ListItem>
                </asp:DropDownList></td></tr>
        <tr><td><asp:Label ID="lblTipoOperacion" runat="server" Text="Operación:" /></td>
            <td><asp:DropDownList ID="drpCriterios" runat="server">
                    <asp:ListItem Value="INSERT">Creación</asp:ListItem>
                    <asp:ListItem Value="UPDATE">Modificación</asp:ListItem>
                    <asp:ListItem Value="DELETE">Eliminación</asp:ListItem>
                </asp:DropDownList></td></tr>
        <tr><td><asp:RadioButton ID="rbnPorPeriodo" runat="server" Text="Por periodo" AutoPostBack="true" /></td>
            <td><asp:Label ID="lblDe" runat="server" Text="Desde:" />
                <asp:TextBox ID="txtDe" runat="server" MaxLength="10" Enabled="false" />
                <asp:RequiredFieldValidator ID="rfvDe" runat="server" ControlToValidate="txtDe" ErrorMessage="La fecha inicial es obligatoria." Text="*" Enabled="false" />
                <asp:CustomValidator ID="cvDe" runat="server" ControlToValidate="txtDe" ErrorMessage="La fecha inicial no es válida." Text="*" />
                <asp:Label ID="lblHasta" runat="server" Text="Hasta:" />
                <asp:TextBox ID="txtHasta" runat="server" MaxLength="10" Enabled="false" />
                <asp:RequiredFieldValidator ID="rfvHasta" runat="server" ControlToValidate="txtHasta" ErrorMessage="La fecha final es obligatoria." Text="*" Enabled="false" />
                <asp:CustomValidator ID="cvHasta" runat="server" ControlToValidate="txtHasta" ErrorMessage="La fecha final no es válida." Text="*" /></td></tr>
        <tr><td><asp:RadioButton ID="rbnPorUsuario" runat="server" Text="Por usuario" AutoPostBack="true" /></td>
            <td><asp:ListBox ID="lsbUsuario" runat="server" SelectionMode="Multiple" Enabled="false" Rows="5" />
                <asp:RequiredFieldValidator ID="rfvUsuario" runat="server" ControlToValidate="lsbUsuario" ErrorMessage="Seleccione al menos un usuario." Text="*" Enabled="false" /></td></tr>
    </table>
    <asp:ValidationSummary ID="vsPistas" runat="server" CssClass="error" />
    <asp:Button ID="btnAceptar" runat="server" Text="Consultar" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
    <table><tr><td id="tdResultados" runat="server">
        <asp:Label ID="lblResultado" runat="server" Text="Resultados" />
        <asp:Label ID="lblNoResultados" runat="server" Text="No se encontraron cambios con los criterios seleccionados." Visible="false" />
        <asp:GridView ID="gvResultados" runat="server" AutoGenerateColumns="true" AllowPaging="true" PageSize="20" CssClass="grilla" />
    </td></tr></table>
</asp:Content>
