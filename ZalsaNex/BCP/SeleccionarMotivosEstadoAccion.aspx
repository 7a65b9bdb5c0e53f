<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotivosEstadoAccion.aspx.vb" Inherits="ZalsaNex.SeleccionarMotivosEstadoAccion" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotivosEstadoAccion" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Seleccionar Motivo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosAccion" runat="server" Visible="false" />
    <asp:Label ID="lblMotivosEstado" runat="server" Text="Motivos Estado" />
    <asp:Label ID="lblNoMotivo" runat="server" Visible="false" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:CheckBox ID="chkMotivo" runat="server" /><asp:Label ID="lblIdMotivoEstadoAccionBcp" runat="server" Text='<%# Eval("idMotivoEstadoAccionBcp") %>' Style="display:none" /><asp:Label ID="lblSeleccionado" runat="server" Text='<%# Eval("seleccionado") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idMotivoEstadoAccionBcp" HeaderText="Id" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoEstadoAccionBcp") %>' Text="Editar" /> <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoEstadoAccionBcp") %>' Text="Eliminar" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
