<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SelMotivoEstadoAccionCumplNormas.aspx.vb" Inherits="ZalsaNex.SelMotivoEstadoAccionCumplNormas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSelMotivoEstadoAccionCumplNormas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Motivos del estado de la acción" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Motivos del estado de la acción de mejoramiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosCapitulo" runat="server" /><br />
    <asp:Label ID="lblNoMotivo" runat="server" Visible="false" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idMotivoEstadoAccionAuditoria">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkMotivo" runat="server" />
                    <asp:Label ID="lblSeleccionado" runat="server" Text='<%# Eval("seleccionado") %>' Style="display:none" />
                    <asp:Label ID="lblIdMotivoEstadoAccionAuditoria" runat="server" Text='<%# Eval("idMotivoEstadoAccionAuditoria") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idMotivoEstadoAccionAuditoria" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoEstadoAccionAuditoria") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoEstadoAccionAuditoria") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el motivo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar motivo" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Guardar y volver" CausesValidation="false" />
</asp:Content>
