<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EjecutarSeguimientoBcp.aspx.vb" Inherits="ZalsaNex.EjecutarSeguimientoBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEjecutarSeguimientoBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblEjecutarSeguimientoAM" runat="server" Text="Ejecutar Seguimiento AM" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaActividades" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Id"><ItemTemplate><asp:Label ID="lblIdActividadCritica" runat="server" Text='<%# Eval("idActividadCritica") %>' /><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" /><asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" /><asp:Label ID="lblIdEfectividad" runat="server" Text='<%# Eval("idEfectividad") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionActividad" HeaderText="Actividad clave" />
            <asp:BoundField DataField="protExistente" HeaderText="Protección existente" />
            <asp:TemplateField HeaderText="Seguimiento terminado"><ItemTemplate><asp:Label ID="lblTerminado" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Efectividad"><ItemTemplate><asp:DropDownList ID="drpEfectividad" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoBcp") %>' Text="Ver acciones" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnEstadisticasAT" runat="server" Text="Estadisticas AT" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Visible="false" Text="Volver" />
</asp:Content>
