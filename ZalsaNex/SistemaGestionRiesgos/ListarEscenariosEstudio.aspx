<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarEscenariosEstudio.aspx.vb" Inherits="ZalsaNex.ListarEscenariosEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarEscenariosEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblEscenariosObjetivos" runat="server" Text="Relacionar objetivos de control con los escenarios del estudio" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaEscenario" runat="server" AutoGenerateColumns="false" CssClass="grilla" DataKeyNames="idEstudioEscenario" EmptyDataText="No hay escenarios en el estudio">
        <Columns>
            <asp:BoundField DataField="idEscenario" HeaderText="Código" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Relacionado con objetivos">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("seleccionado") %>' Visible="false" />
                    <asp:Label ID="lblRelacionado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkRelacionar" runat="server" CommandName="RELACIONAR" CommandArgument='<%# Eval("idEstudioEscenario") %>' Text="Relacionar objetivos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
