<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CaracterizacionProcesoB.aspx.vb" Inherits="ZalsaNex.CaracterizacionProcesoB" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCaracterizacionProcesoB" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdProceso" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Caracterización (parte B)" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2>
        <asp:Label ID="lblCaracterizacionProceso" runat="server" Text="Caracterización del estudio" />
        <asp:Label ID="lblCaracterizacionTI" runat="server" Visible="false" />
        <asp:Label ID="lblCaracterizacionIT" runat="server" Visible="false" />
    </h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblRequisitosEstudio" runat="server" Text="Requisitos" />
    <table>
        <tr>
            <td><asp:Label ID="lblRequisitoCliente" runat="server" Text="Requisitos del cliente" /></td>
            <td><asp:Label ID="lblRequisitoLegal" runat="server" Text="Requisitos legales" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtRequisitoCliente" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvRequisitoCliente" runat="server" ControlToValidate="txtRequisitoCliente" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtRequisitoLegal" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvRequisitoLegal" runat="server" ControlToValidate="txtRequisitoLegal" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblRequisitoEmpresa" runat="server" Text="Requisitos de la empresa" /></td>
            <td><asp:Label ID="lblIndicador" runat="server" Text="Indicadores" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtRequisitoEmpresa" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvRequisitoEmpresa" runat="server" ControlToValidate="txtRequisitoEmpresa" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtIndicador" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvIndicador" runat="server" ControlToValidate="txtIndicador" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblRecurso" runat="server" Text="Recursos" /></td>
            <td><asp:Label ID="lblMetodoS" runat="server" Text="Método de seguimiento" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtRecurso" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvRecurso" runat="server" ControlToValidate="txtRecurso" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtMetodoS" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvMetodoS" runat="server" ControlToValidate="txtMetodoS" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblProcesoS" runat="server" Text="Procesos de apoyo" /></td>
            <td><asp:Label ID="lblDocumentacion" runat="server" Text="Documentación" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtProcesoS" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvProcesoS" runat="server" ControlToValidate="txtProcesoS" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtDocumentacion" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvDocumentacion" runat="server" ControlToValidate="txtDocumentacion" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:Label ID="lblDependenciaUsuaria" runat="server" Text="Dependencia usuaria" /><asp:Label ID="lblAsterisco" runat="server" Text="*" />
    <asp:Label ID="lblNoArea" runat="server" Text="La empresa no tiene áreas organizacionales." Visible="false" />
    <asp:GridView ID="gvListaArea" runat="server" AutoGenerateColumns="false" DataKeyNames="idArea" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkArea" runat="server" />
                    <asp:Label ID="lblIdEstudioArea" runat="server" Text='<%# Eval("idEstudioArea") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idArea" HeaderText="Código" />
            <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnArea" runat="server" Text="Áreas organizacionales" CausesValidation="false" />
    <br />
    <asp:LinkButton ID="lnkAnterior" runat="server" Text="Anterior" CausesValidation="false" />
    <asp:Label ID="lblAnterior" runat="server" Text="(parte A)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
