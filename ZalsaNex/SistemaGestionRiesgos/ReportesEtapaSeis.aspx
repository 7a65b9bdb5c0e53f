<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportesEtapaSeis.aspx.vb" Inherits="ZalsaNex.ReportesEtapaSeis" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cReportesEtapaSeis" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblSeleccionTodo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 6 &gt; Reportes" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 6" /></div>
    <div><asp:Label ID="lblReportesEtapaSeis" runat="server" Text="Reportes de la etapa 6" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionAreas" runat="server" Text="Seleccione las áreas que se imprimen" /></div>
    <div><asp:Label ID="lblAreas" runat="server" Text="Áreas organizacionales" /></div>
    <div><asp:GridView ID="gvAreas" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:TemplateField>
                <HeaderTemplate><asp:CheckBox ID="chkTodo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccion_CheckedChanged" Text="Todas" /></HeaderTemplate>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccion" runat="server" />
                    <asp:Label ID="lblIdEstudioArea" runat="server" Text='<%# Eval("idEstudioArea") %>' Style="display:none" />
                    <asp:Label ID="lblSeleccionImprimir" runat="server" Text='<%# Eval("seleccionado") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="identificadorNombre" HeaderText="Área organizacional" />
        </Columns>
    </asp:GridView></div>
    <div><asp:DropDownList ID="drpReportes" runat="server"><asp:ListItem Value="1" Text="Controles automáticos ejecutados por áreas organizacionales" /><asp:ListItem Value="2" Text="Controles manuales ejecutados por áreas organizacionales" /><asp:ListItem Value="3" Text="Asignación de responsabilidades por ejecución y supervisión de controles" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
