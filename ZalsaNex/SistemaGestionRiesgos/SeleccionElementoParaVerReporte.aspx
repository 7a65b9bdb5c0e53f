<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionElementoParaVerReporte.aspx.vb" Inherits="ZalsaNex.SeleccionElementoParaVerReporte" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionElementoParaVerReporte" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioArea" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioEscenario" runat="server" Style="display:none" />
    <asp:Label ID="lblVistaReporte" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblVolver" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Manual de administración de riesgos &gt; Selección del elemento del reporte" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblManualRiesgos" runat="server" Text="Seleccione el elemento del reporte" /></h2>
    <asp:DropDownList ID="drpElemento" runat="server" />
    <asp:DropDownList ID="drpAreas" runat="server" Visible="false" AutoPostBack="true" />
    <asp:Label ID="lblNoOficina" runat="server" Visible="false" Text="El área no tiene oficinas." />
    <asp:GridView ID="gvOficinas" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkOficina" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarOficina_CheckedChanged" />
                    <asp:Label ID="lblIdOficina" runat="server" Text='<%# Eval("idOficina") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombreOficina" HeaderText="Oficina" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
