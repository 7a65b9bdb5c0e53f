<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotIncumplimientoSGR.aspx.vb" Inherits="ZalsaNex.SeleccionarMotIncumplimientoSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotIncumplimientoSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEstudioOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdGuia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblComentario" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOficinaAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCapitulo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio:" />
    <asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Motivos de incumplimiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Marque los motivos del incumplimiento" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idMotivoIncumplimientoSgr">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkMotivo" runat="server" />
                    <asp:Label ID="lblIdOficinaMotivoIncumplimiento" runat="server" Text='<%# Eval("idOficinaMotIncumpAuditoria") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idMotivoIncumplimientoSgr" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoIncumplimientoSgr") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoIncumplimientoSgr") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el motivo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar motivo" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Guardar y volver" CausesValidation="false" />
</asp:Content>
