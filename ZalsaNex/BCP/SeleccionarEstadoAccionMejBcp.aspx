<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarEstadoAccionMejBcp.aspx.vb" Inherits="ZalsaNex.SeleccionarEstadoAccionMejBcp" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarEstadoAccionMejBcp" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoBcp" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" />
    <asp:Label ID="lblPaso" runat="server" />
    <asp:Label ID="lblTitulo" runat="server" Text="Titulo" />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosActividad" runat="server" Text="Datos Actividad" />
    <table id="tblAcciones" runat="server"><tr><td></td></tr></table>
    <asp:GridView ID="gvAcciones" runat="server" Visible="false" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Id"><ItemTemplate><asp:Label ID="lblIdAccionMejoramientoBcp" runat="server" Text='<%# Eval("idAccionMejoramientoBcp") %>' /><asp:Label ID="lblIdEstadoAccion" runat="server" Text='<%# Eval("idEstadoAccion") %>' Style="display:none" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción de mejoramiento" />
            <asp:TemplateField HeaderText="Estado"><ItemTemplate><asp:DropDownList ID="drpEstadoAccion" runat="server" AutoPostBack="true" OnSelectedIndexChanged="drpEstadoAccion_OnSelectedIndexChanged" /></ItemTemplate></asp:TemplateField>
            <asp:TemplateField HeaderText="Comentario"><ItemTemplate><asp:TextBox ID="txtComentario" runat="server" Text='<%# Eval("comentario") %>' /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
            <asp:BoundField DataField="fechaCompromiso" HeaderText="Fecha de compromiso" DataFormatString="{0:dd/MM/yyyy}" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" />
</asp:Content>
