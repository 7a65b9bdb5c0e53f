<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerMatrizEscenariosVsRiesgos.aspx.vb" Inherits="ZalsaNex.VerMatrizEscenariosVsRiesgos" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerMatrizEscenariosVsRiesgos" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblMatrizAmenazasEscenariosCategorias" runat="server" Text="Localización de amenazas: escenarios vs categorías de riesgo" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblCategoria" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="Escenarios" /></div>
    <div><asp:GridView ID="gvMatriz" runat="server" CssClass="matriz">
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay amenazas para mostrar">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccionarAmenaza" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarAmenaza_CheckedChanged" />
                    <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
        </Columns>
    </asp:GridView></div>
    <div><asp:TextBox ID="txtDescripcionAmenaza" runat="server" TextMode="MultiLine" Rows="5" Columns="60" ReadOnly="true" /></div>
    <div><asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Matriz de localización de amenazas (escenarios vs categorías)" />
        <asp:ListItem Value="2" Text="Amenazas por escenario y categoría" />
    </asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
