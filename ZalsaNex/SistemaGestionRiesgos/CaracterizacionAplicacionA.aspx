<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CaracterizacionAplicacionA.aspx.vb" Inherits="ZalsaNex.CaracterizacionAplicacionA" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCaracterizacionAplicacionA" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Caracterización de la aplicación (parte A)" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblCaracterizacionAplicacion" runat="server" Text="Caracterización de la aplicación" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <table>
        <tr>
            <td><asp:Label ID="lblNombreAplicacion" runat="server" Text="Nombre de la aplicación *" /></td>
            <td><asp:Label ID="lblProcesoApoyo" runat="server" Text="Proceso de negocio que apoya" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtNombreAplicacion" runat="server" MaxLength="200" />
                <asp:RequiredFieldValidator ID="rfvNombreAplicacion" runat="server" ControlToValidate="txtNombreAplicacion" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
                <asp:Label ID="lblNombreAplicacionObligatorio" runat="server" />
                <asp:CustomValidator ID="cvNombreAplicacion" runat="server" ControlToValidate="txtNombreAplicacion" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtProcesoApoyo" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvProcesoApoyo" runat="server" ControlToValidate="txtProcesoApoyo" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblObjetivoAplicacion" runat="server" Text="Objetivo de la aplicación" /></td>
            <td><asp:Label ID="lblInformacionManeja" runat="server" Text="Información que maneja" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtObjetivoAplicacion" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvObjetivoAplicacion" runat="server" ControlToValidate="txtObjetivoAplicacion" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtInformacionManeja" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvInformacionManeja" runat="server" ControlToValidate="txtInformacionManeja" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblEntrada" runat="server" Text="Entradas" /></td>
            <td><asp:Label ID="lblSalida" runat="server" Text="Salidas" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtEntrada" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvEntrada" runat="server" ControlToValidate="txtEntrada" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtSalida" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvSalida" runat="server" ControlToValidate="txtSalida" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblProveedor" runat="server" Text="Proveedores" /></td>
            <td><asp:Label ID="lblCliente" runat="server" Text="Clientes" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtProveedor" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvProveedor" runat="server" ControlToValidate="txtProveedor" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtCliente" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvCliente" runat="server" ControlToValidate="txtCliente" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:Label ID="lblSeleccionEscenario" runat="server" Text="Seleccione los escenarios del estudio" /><asp:Label ID="lblAsterisco0" runat="server" Text="*" />
    <asp:GridView ID="gvListaEscenario" runat="server" AutoGenerateColumns="false" DataKeyNames="idEscenario" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkEscenario" runat="server" />
                    <asp:Label ID="lblIdEstudioEscenario" runat="server" Text='<%# Eval("idEstudioEscenario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idEscenario" HeaderText="Código" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEscenarios" runat="server" Text="Escenarios" CausesValidation="false" />
    <br />
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente" CausesValidation="false" />
    <asp:Label ID="lblSiguiente" runat="server" Text="(parte B)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
