<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarSituacionActual.aspx.vb" Inherits="ZalsaNex.EditarSituacionActual" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarSituacionActual" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRiesgoInherenteEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRiesgoInherente" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Situación actual" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Situación actual: protección existente y riesgo residual" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:Label ID="lblEstandarASNZ" runat="server" Text="Estándar AS/NZS" Visible="false" />
    <asp:Label ID="lblEstandarMECI" runat="server" Text="Estándar MECI" Visible="false" />
    <asp:Label ID="lblEstandarOTRO" runat="server" Text="Otro estándar" Visible="false" />
    <asp:GridView ID="gvRiesgoAntesControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Riesgo antes de controles">
                <ItemTemplate>
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <%# Eval("descripcion") %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="valorRiesgoInherente" HeaderText="Valor" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblRiesgoAControles" runat="server" Text="Semáforo del riesgo antes de controles" />
    <asp:Table ID="TablaSemaforo" runat="server" CssClass="grilla">
        <asp:TableRow>
            <asp:TableCell>Extremo</asp:TableCell>
            <asp:TableCell><asp:Label ID="lblExtremo4" runat="server" Text="4" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblExtremo8" runat="server" Text="8" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblExtremo12" runat="server" Text="12" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblExtremo16" runat="server" Text="16" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblExtremo20" runat="server" Text="20" Width="30px" /></asp:TableCell>
        </asp:TableRow>
        <asp:TableRow>
            <asp:TableCell>Alto</asp:TableCell>
            <asp:TableCell><asp:Label ID="lblAlto3" runat="server" Text="3" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblAlto6" runat="server" Text="6" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblAlto9" runat="server" Text="9" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblAlto12" runat="server" Text="12" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblAlto15" runat="server" Text="15" Width="30px" /></asp:TableCell>
        </asp:TableRow>
        <asp:TableRow>
            <asp:TableCell>Moderado</asp:TableCell>
            <asp:TableCell><asp:Label ID="lblModerado2" runat="server" Text="2" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblModerado4" runat="server" Text="4" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblModerado6" runat="server" Text="6" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblModerado8" runat="server" Text="8" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblModerado10" runat="server" Text="10" Width="30px" /></asp:TableCell>
        </asp:TableRow>
        <asp:TableRow>
            <asp:TableCell>Bajo</asp:TableCell>
            <asp:TableCell><asp:Label ID="lblBajo1" runat="server" Text="1" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblBajo2" runat="server" Text="2" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblBajo3" runat="server" Text="3" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblBajo4" runat="server" Text="4" Width="30px" /></asp:TableCell>
            <asp:TableCell><asp:Label ID="lblBajo5" runat="server" Text="5" Width="30px" /></asp:TableCell>
        </asp:TableRow>
    </asp:Table>
    <asp:Label ID="lblProteccion" runat="server" Text="Protección existente" /><br />
    <asp:Label ID="lblSignificadoPO" runat="server" Text="Escriba el texto de cada nivel de protección existente." /><br />
    <asp:Label ID="lblSignificadoRAC" runat="server" Text="El color indica el nivel de riesgo que queda." />
    <asp:GridView ID="gvProteccionOfrecida" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <asp:Label ID="lblIdProteccionEmpresa" runat="server" Text='<%# Eval("idProteccionEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcionPE" runat="server" Text='<%# Eval("idDescripcionPE") %>' Style="display:none" />
                    <asp:TextBox ID="txtProteccionExistente" runat="server" MaxLength="100" Text='<%# Eval("descripcionPE") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="criterios" HeaderText="Criterio" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
