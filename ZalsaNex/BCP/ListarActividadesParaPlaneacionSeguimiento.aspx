<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarActividadesParaPlaneacionSeguimiento.aspx.vb" Inherits="ZalsaNex.ListarActividadesParaPlaneacionSeguimiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarActividadesParaPlaneacionSeguimiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Id"><ItemTemplate><asp:Label ID="lblIdActividadCritica" runat="server" Text='<%# Eval("idActividadCritica") %>' /><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:TemplateField HeaderText="Planeada"><ItemTemplate><asp:Label ID="lblTerminado" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoBcp") %>' Text="Ver acciones" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosActividad" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAcciones" runat="server" Visible="false" AutoGenerateColumns="true" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkPlanear" runat="server" CommandName="PLANEAR SEGUIMIENTO" CommandArgument='<%# Eval("idAccionMejoramientoBcp") %>' Text="Planear seguimiento" /> <asp:Label ID="lblTerminado" runat="server" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnAdicionarAT" runat="server" Visible="false" Text="Adicionar AT" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>
