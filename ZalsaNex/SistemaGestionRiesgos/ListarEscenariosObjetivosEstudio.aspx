<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEscenariosObjetivosEstudio.aspx.vb" Inherits="ZalsaNex.ListarEscenariosObjetivosEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEscenariosObjetivosEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblAmenazasObjetivos" runat="server" Text="Relacionar objetivos de control con amenazas" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblSeleccionUnEscenario" runat="server" Text="Seleccione un escenario:" /></div>
    <div><asp:DropDownList ID="drpEscenarios" runat="server" AutoPostBack="true" /></div>
    <div><asp:Label ID="lblAmenazasSinRelacionar" runat="server" Text="Amenazas sin relacionar con objetivos:" Visible="false" /></div>
    <div><asp:Label ID="AmenazasNoRelacionadas" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvListaObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEscenarioObjetivoEstudio" EmptyDataText="El escenario no tiene objetivos de control asignados">
        <Columns>
            <asp:BoundField DataField="idObjetivo" HeaderText="Código" />
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
            <asp:TemplateField HeaderText="Relacionado con amenazas">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("seleccionado") %>' Visible="false" />
                    <asp:Label ID="lblRelacionado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkRelacionar" runat="server" CommandName="RELACIONAR" CommandArgument='<%# Eval("idEscenarioObjetivoEstudio") %>' Text="Relacionar amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="1" Text="Objetivos de control por escenario" />
        <asp:ListItem Value="2" Text="Estadística de objetivos de control por escenario" />
    </asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
