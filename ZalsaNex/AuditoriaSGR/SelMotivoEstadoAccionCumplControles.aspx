<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SelMotivoEstadoAccionCumplControles.aspx.vb" Inherits="ZalsaNex.SelMotivoEstadoAccionCumplControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSelMotivoEstadoAccionCumplControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionTratamiento" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstadoAccion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de tratamiento / Motivos del estado de la acción" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Motivos del estado de la acción" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblAccionTratamiento" runat="server" /><br />
    <asp:Label ID="lblMotivosEstado" runat="server" Text="Marque los motivos del estado" />
    <asp:Label ID="lblNoMotivos" runat="server" Visible="false" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idMotivoEstadoRecomendacion">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkMotivo" runat="server" />
                    <asp:Label ID="lblSeleccionado" runat="server" Text='<%# Eval("seleccionado") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idMotivoEstadoRecomendacion" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoEstadoRecomendacion") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoEstadoRecomendacion") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el motivo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar motivo" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Guardar y volver" CausesValidation="false" />
</asp:Content>
