<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CaracterizacionProcesoA.aspx.vb" Inherits="ZalsaNex.CaracterizacionProcesoA" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCaracterizacionProcesoA" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdProceso" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Caracterización (parte A)" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2>
        <asp:Label ID="lblCaracterizacionProceso" runat="server" Text="Caracterización del proceso" Visible="false" />
        <asp:Label ID="lblCaracterizacionTI" runat="server" Text="Caracterización del estudio de tecnología de información" Visible="false" />
        <asp:Label ID="lblCaracterizacionIT" runat="server" Text="Caracterización del estudio de infraestructura tecnológica" Visible="false" />
    </h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <table>
        <tr>
            <td><asp:Label ID="lblNombre" runat="server" Text="Nombre" /><asp:Label ID="lblAsterisco" runat="server" Text="*" /></td>
            <td><asp:Label ID="lblObjetivos" runat="server" Text="Objetivos" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtNombreProceso" runat="server" MaxLength="200" />
                <asp:RequiredFieldValidator ID="rfvNombreProceso" runat="server" ControlToValidate="txtNombreProceso" Display="Dynamic" CssClass="error" Text="Campo obligatorio" />
                <asp:Label ID="lblNombreProcesoObligatorio" runat="server" />
                <asp:CustomValidator ID="cvNombreProceso" runat="server" ControlToValidate="txtNombreProceso" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtObjetivo" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvObjetivo" runat="server" ControlToValidate="txtObjetivo" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblInicioEstudio" runat="server" Text="Inicio del proceso" /></td>
            <td><asp:Label ID="lblFinProceso" runat="server" Text="Fin del proceso" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtInicioProceso" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvInicioProceso" runat="server" ControlToValidate="txtInicioProceso" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtFinProceso" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvFinProceso" runat="server" ControlToValidate="txtFinProceso" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblEntradas" runat="server" Text="Entradas" /></td>
            <td><asp:Label ID="lblSalidas" runat="server" Text="Salidas" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtEntradas" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvEntradas" runat="server" ControlToValidate="txtEntradas" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtSalidas" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvSalidas" runat="server" ControlToValidate="txtSalidas" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblProveedores" runat="server" Text="Proveedores" /></td>
            <td><asp:Label ID="lblClientes" runat="server" Text="Clientes" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtProveedores" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvProveedores" runat="server" ControlToValidate="txtProveedores" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtClientes" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvClientes" runat="server" ControlToValidate="txtClientes" Display="Dynamic" CssClass="error" />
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
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente" CausesValidation="false" Enabled="false" />
    <asp:Label ID="lblSiguiente" runat="server" Text="(parte B)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
