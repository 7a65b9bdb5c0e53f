<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarActividadesQueRequierenPlanMejoramiento1.aspx.vb" Inherits="ZalsaNex.ListarActividadesQueRequierenPlanMejoramiento1" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarActividadesQueRequierenPlanMejoramiento1" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:TemplateField HeaderText="Id"><ItemTemplate><asp:Label ID="lblIdActividadCritica" runat="server" Text='<%# Eval("idActividadCritica") %>' /><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:TemplateField HeaderText="Con acciones"><ItemTemplate><asp:Label ID="lblTerminado" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoBcp") %>' Text="Ver acciones" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblExito" runat="server" Text="Exito" />
    <asp:Label ID="lblNoAccionTratamiento" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAcciones" runat="server" AutoGenerateColumns="true" CssClass="grilla">
        <Columns>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkEditarAccion" runat="server" CommandName="EDITAR ACCION" CommandArgument='<%# Eval("idAccionMejoramientoBcp") %>' Text="Editar" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" />
    <asp:Button ID="btnAdicionarAT" runat="server" Visible="false" Text="Adicionar AT" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>
