<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="InactivarEventosRiesgoOperativo.aspx.vb" Inherits="ZalsaNex.InactivarEventosRiesgoOperativo" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cInactivarEventosRiesgoOperativo" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Inactivar" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Inactivar eventos de riesgo operativo" /><br />
    <asp:Label ID="lblListaEventosRERO" runat="server" Text="Listado de eventos" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblInactivarEvento" runat="server" Text="Marque los eventos que desea inactivar y guarde." /><br />
    <asp:Label ID="lblNoEvento" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaEventos" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:BoundField DataField="idEventoOperativo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionEvento" HeaderText="Evento" />
            <asp:BoundField DataField="fechaInicio" HeaderText="Fecha de inicio" DataFormatString="{0:d}" />
            <asp:TemplateField HeaderText=""><ItemTemplate><asp:Label ID="lblInactivo" runat="server" Text='<%# Eval("inactivo") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Inactivar"><ItemTemplate><asp:RadioButton ID="rbtInactivarEvento" runat="server" /></ItemTemplate></asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardarInactividad" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
