<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarElementosReporteRI.aspx.vb" Inherits="ZalsaNex.ListarElementosReporteRI" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarElementosReporteRI" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblVistaReporte" runat="server" Text="" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Valorar riesgos potenciales &gt; Reportes de riesgo inherente" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 2: valorar riesgos potenciales" /></div>
    <div><asp:Label ID="lblListadoCategoria" runat="server" Text="Categorías de riesgo del estudio" Visible="false" /></div>
    <div><asp:Label ID="lblListadoAreas" runat="server" Text="Áreas organizacionales del estudio" Visible="false" /></div>
    <div><asp:Label ID="lblListadoEscenarios" runat="server" Text="Escenarios del estudio" Visible="false" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaCategoria" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioCategoria" EmptyDataText="No hay elementos para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerReporte" runat="server" CommandName="VER REPORTE" CommandArgument='<%# Eval("idEstudioCategoria") %>' Text="Ver reporte" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaArea" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioArea" EmptyDataText="No hay elementos para mostrar">
        <Columns>
            <asp:BoundField DataField="nombreArea" HeaderText="Área organizacional" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerReporte" runat="server" CommandName="VER REPORTE" CommandArgument='<%# Eval("idEstudioArea") %>' Text="Ver reporte" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaEscenario" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioEscenario" EmptyDataText="No hay elementos para mostrar">
        <Columns>
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerReporte" runat="server" CommandName="VER REPORTE" CommandArgument='<%# Eval("idEstudioEscenario") %>' Text="Ver reporte" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
