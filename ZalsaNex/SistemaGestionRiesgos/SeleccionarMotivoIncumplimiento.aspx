<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotivoIncumplimiento.aspx.vb" Inherits="ZalsaNex.SeleccionarMotivoIncumplimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotivoIncumplimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEstudioOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdGuia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblComentario" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Guías de autoaseguramiento &gt; Motivos de incumplimiento" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Seleccionar los motivos del incumplimiento" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Motivos de incumplimiento del monitoreo" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkMotivo" runat="server" />
                    <asp:Label ID="lblIdOficinaMotivoIncumplimiento" runat="server" Text='<%# Eval("idOficinaMotivoIncumplimiento") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idMotivoIncumplimiento" HeaderText="Código" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoIncumplimiento") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoIncumplimiento") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el motivo?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar motivo" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Guardar y volver" CausesValidation="false" />
</asp:Content>
