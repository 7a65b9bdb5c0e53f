<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEventosRiesgoOperativo.aspx.vb" Inherits="ZalsaNex.ListarEventosRiesgoOperativo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEventosRiesgoOperativo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Eventos de riesgo operativo" /><br />
    <asp:Label ID="lblListaEventosRERO" runat="server" Text="Listado de eventos" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblNoEvento" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaEventos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:BoundField DataField="idEventoOperativo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionEvento" HeaderText="Evento" />
            <asp:BoundField DataField="fechaInicio" HeaderText="Fecha de inicio" DataFormatString="{0:d}" />
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Categoría" />
            <asp:BoundField DataField="perdidaNeta" HeaderText="Pérdida neta" />
            <asp:TemplateField HeaderText=""><ItemTemplate><asp:Label ID="lblInactivo" runat="server" Text='<%# Eval("inactivo") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Estado"><ItemTemplate><asp:Label ID="lblTextoInactivo" runat="server" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkRegistrar" runat="server" CommandName="REGISTRAR_EVENTO" CommandArgument='<%# Eval("idEventoOperativo") %>' Text="Registro" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField><ItemTemplate><asp:LinkButton ID="lnkAnalizar" runat="server" CommandName="ANALIZAREVENTO" CommandArgument='<%# Eval("idEventoOperativo") %>' Text="Análisis" CausesValidation="false" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardarInactividad" runat="server" Text="Inactivar eventos" />
    <asp:Button ID="btnAgregarEvento" runat="server" Text="Registrar evento" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
