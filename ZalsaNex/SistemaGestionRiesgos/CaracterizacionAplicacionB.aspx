<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CaracterizacionAplicacionB.aspx.vb" Inherits="ZalsaNex.CaracterizacionAplicacionB" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCaracterizacionAplicacionB" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdTipoEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Caracterización de la aplicación (parte B)" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblCaracterizacionAplicacion" runat="server" Text="Caracterización de la aplicación" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblNormatividad" runat="server" Text="Normatividad" />
    <table>
        <tr>
            <td><asp:Label ID="lblInterna" runat="server" Text="Interna" /></td>
            <td><asp:Label ID="lblExterna" runat="server" Text="Externa" /></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtInterna" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvInterna" runat="server" ControlToValidate="txtInterna" Display="Dynamic" CssClass="error" />
            </td>
            <td>
                <asp:TextBox ID="txtExterna" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvExterna" runat="server" ControlToValidate="txtExterna" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblIndicador" runat="server" Text="Indicadores" /></td>
            <td></td>
        </tr>
        <tr>
            <td>
                <asp:TextBox ID="txtIndicador" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvIndicador" runat="server" ControlToValidate="txtIndicador" Display="Dynamic" CssClass="error" />
            </td>
            <td></td>
        </tr>
    </table>
    <asp:Label ID="lblDependenciaUsuaria" runat="server" Text="Dependencia usuaria" />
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
    <asp:Button ID="btnAreas" runat="server" Text="Áreas organizacionales" CausesValidation="false" />
    <br />
    <asp:LinkButton ID="lnkAnterior" runat="server" Text="Anterior" CausesValidation="false" />
    <asp:Label ID="lblAnterior" runat="server" Text="(parte A)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
