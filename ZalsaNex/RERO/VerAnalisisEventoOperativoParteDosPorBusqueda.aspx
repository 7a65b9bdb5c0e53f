<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAnalisisEventoOperativoParteDosPorBusqueda.aspx.vb" Inherits="ZalsaNex.VerAnalisisEventoOperativoParteDosPorBusqueda" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAnalisisEventoOperativoParteDosPorBusqueda" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativoConsulta" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAmenazaConsulta" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Eventos por amenaza &gt; Intervención de terceros" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Análisis del evento consultado" /><br />
    <asp:Label ID="lblAnalisisEvento" runat="server" Text="Intervención de terceros, agentes y activos" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblDatosEvento" runat="server" Text="" /><br />
    <asp:Label ID="lblDatosEstudio" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblTerceros" runat="server" Text="¿Intervinieron terceros?" /><br />
    <asp:RadioButtonList ID="rblTerceros" runat="server" Enabled="false" RepeatDirection="Horizontal"><asp:ListItem Value="Si" Text="Sí" /><asp:ListItem Value="No" Text="No" /></asp:RadioButtonList>
    <asp:TextBox ID="txtTerceros" runat="server" ReadOnly="true" TextMode="MultiLine" MaxLength="500" />
    <asp:CustomValidator ID="cvDescripcion" runat="server" ControlToValidate="txtTerceros" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDescripcion" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblAgentes" runat="server" Text="Agentes generadores" /><br />
    <asp:Label ID="lblNoAgente" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaAgentes" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Relacionado"><ItemTemplate><asp:CheckBox ID="chkAgente" runat="server" Enabled="false" /><asp:Label ID="lblIdAgente" runat="server" Text='<%# Eval("idAgente") %>' Visible="false" /><asp:Label ID="lblIdEventoAgente" runat="server" Text='<%# Eval("idEventoAgente") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="nombreAgente" HeaderText="Agente generador" />
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblActivos" runat="server" Text="Activos impactados" /><br />
    <asp:Label ID="lblNoActivo" runat="server" Visible="false" Text="" /><br />
    <asp:GridView ID="gvListaActivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="10">
        <Columns>
            <asp:TemplateField HeaderText="Relacionado"><ItemTemplate><asp:CheckBox ID="chkActivo" runat="server" Enabled="false" /><asp:Label ID="lblIdActivo" runat="server" Text='<%# Eval("idActivo") %>' Visible="false" /><asp:Label ID="lblIdEventoActivo" runat="server" Text='<%# Eval("idEventoActivo") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="descripcionActivo" HeaderText="Activo" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
