<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarObjetivosAuditoria.aspx.vb" Inherits="ZalsaNex.ListarObjetivosAuditoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarObjetivosAuditoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Objetivos de auditoría" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCodigoNoValido" runat="server" Visible="false" CssClass="mensaje" />
    <asp:Label ID="lblNoObjetivos" runat="server" Visible="false" CssClass="mensaje" />
    <asp:GridView ID="gvListaObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idObjetivoAuditoria">
        <Columns>
            <asp:BoundField DataField="idObjetivoAuditoria" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionObjetivoAud" HeaderText="Objetivo" />
            <asp:BoundField DataField="detalleObjetivoAud" HeaderText="Detalle" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idObjetivoAuditoria") %>' Text="Editar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblBuscar" runat="server" Text="Buscar" />
    <asp:RadioButtonList ID="rblCriterio" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="codigo" Text="Identificador" /><asp:ListItem Value="descripcion" Text="Descripción" /></asp:RadioButtonList>
    <asp:RequiredFieldValidator ID="rfvTipoBusqueda" runat="server" ControlToValidate="rblCriterio" ValidationGroup="Buscar" Text="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblSeleccionCriterio" runat="server" Text="Criterio" />
    <asp:TextBox ID="txtCriterio" runat="server" />
    <asp:Button ID="btnBuscar" runat="server" Text="Buscar" ValidationGroup="Buscar" />
    <asp:RequiredFieldValidator ID="rfvBusqueda" runat="server" ControlToValidate="txtCriterio" ValidationGroup="Buscar" Text="Campo obligatorio" Display="Dynamic" />
    <asp:Label ID="lblBusqueda" runat="server" /><br />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnCargarDatos" runat="server" Text="Cargar datos" CausesValidation="false" />
    <asp:Button ID="btnAgregar" runat="server" Text="Agregar" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
