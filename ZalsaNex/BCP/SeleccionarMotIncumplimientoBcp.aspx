<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotIncumplimientoBcp.aspx.vb" Inherits="ZalsaNex.SeleccionarMotIncumplimientoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotIncumplimientoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdOficina" runat="server" Style="display:none" />
    <asp:Label ID="lblIdActividadCritica" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdGuia" runat="server" Style="display:none" />
    <asp:Label ID="lblIdRespuestaEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdArea" runat="server" Style="display:none" />
    <asp:Label ID="lblComentario" runat="server" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Seleccionar Motivo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblMotivosIncumplimiento" runat="server" Text="Motivos Incumplimiento" />
    <asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:CheckBox ID="chkMotivo" runat="server" /><asp:Label ID="lblIdOficinaMotivoIncumplimiento" runat="server" Text='<%# Eval("idOficinaMotivoIncumplBcp") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idMotivoIncBcp" HeaderText="Id" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoIncBcp") %>' Text="Editar" /> <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoIncBcp") %>' Text="Eliminar" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
