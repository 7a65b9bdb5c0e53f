<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Linea_Area_Categoria.aspx.vb" Inherits="ZalsaNex.Linea_Area_Categoria" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cLinea_Area_Categoria" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoria" runat="server"  Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Línea, área y subcategorías" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="Nombre empresa" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Registro de evento de riesgo operativo" /><br />
    <asp:Label ID="lblLinea_Area_Categoria" runat="server" Text="Tipo de pérdida, línea operativa, área y subcategorías" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblEventoOperativo" runat="server" Text="" /><br />
    <asp:Label ID="lblTipoPerdida" runat="server" Text="Tipo de pérdida" /><br />
    <asp:Label ID="Label4" runat="server" Text="*" /><br />
    <asp:DropDownList ID="drpTiposPerdida" runat="server" />
    <asp:Label ID="lblLineaOperativa" runat="server" Text="Línea operativa" /><br />
    <asp:Label ID="Label6" runat="server" Text="*" /><br />
    <asp:DropDownList ID="drpLineaOperativa" runat="server" />
    <asp:Label ID="lblAreas" runat="server" Text="Área" /><br />
    <asp:Label ID="Label1" runat="server" Text="*" /><br />
    <asp:DropDownList ID="drpAreas" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblOficinas" runat="server" Text="Oficina" /><br />
    <asp:Label ID="lblAsteriscoOficina" runat="server" Text="*" /><br />
    <asp:DropDownList ID="drpOficinas" runat="server" AutoPostBack="true" />
    <asp:Label ID="lblNoOficina" runat="server" Visible="false" Text="El área no tiene oficinas propias." /><br />
    <asp:Label ID="lblAunNoOficinas" runat="server" Visible="false" Text="El área aún no tiene oficinas." /><br />
    <asp:Label ID="lblZona" runat="server" Text="" /><br />
    <asp:Label ID="lblSeleccionSubctegoria" runat="server" Text="Seleccione las subcategorías del evento." /><br />
    <asp:Label ID="lblCategoria" runat="server" Text="" /><br />
    <asp:Label ID="lblNoSubCategoria" runat="server" Visible="false" Text="La categoría no tiene subcategorías." /><br />
    <asp:GridView ID="gvListaSubCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" >
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar"><ItemTemplate><asp:CheckBox ID="chkSubcategoria" runat="server" /><asp:Label ID="lblIdEventoSubcategoria" runat="server" Text='<%# Eval("idEventoSubcategoria") %>' Visible="false" /></ItemTemplate></asp:TemplateField>
            <asp:BoundField DataField="idSubcategoriaRiesgo" HeaderText="Id" />
            <asp:BoundField DataField="descripcionSubcategoria" HeaderText="Subcategoría" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
