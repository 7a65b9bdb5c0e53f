<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EditarEvalAmenazas.aspx.vb" Inherits="ZalsaNex.EditarEvalAmenazas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEditarEvalAmenazas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblBCP" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPagina" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta1" runat="server" Text="Configuración &gt; Parámetros del método SGR &gt; Evaluación de amenazas" Visible="false" />
    <asp:Label ID="lblRuta2" runat="server" Text="BCP &gt; Parámetros de monitoreo" Visible="false" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblEditarParametrosGenerales" runat="server" Text="Evaluación de amenazas" />
        <asp:Label ID="lblEditarParametrosMonitoreo" runat="server" Text="Parámetros de monitoreo" Visible="false" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" CssClass="exito" Visible="false" />
    <asp:GridView ID="gvProteccionExistente" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblIdProteccionEmpresa" runat="server" Text='<%# Eval("idProteccionEmpresa") %>' Style="display:none" />
                    <asp:Label ID="lblIdDescripcionPE" runat="server" Text='<%# Eval("idDescripcionPE") %>' Style="display:none" />
                    <asp:TextBox ID="txtProteccionExistente" runat="server" MaxLength="100" Text='<%# Eval("descripcionPE") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="criterios" HeaderText="Criterio de evaluación" />
            <asp:TemplateField HeaderText="Riesgo residual">
                <ItemTemplate>
                    <asp:Label ID="lblIdDescripcionRR" runat="server" Text='<%# Eval("idDescripcionRR") %>' Style="display:none" />
                    <asp:TextBox ID="txtRiesgoResidual" runat="server" MaxLength="100" Text='<%# Eval("descripcionRR") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
