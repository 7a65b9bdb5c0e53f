<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelacionObjetivosControlConEscenarios.aspx.vb" Inherits="ZalsaNex.EstablecerRelacionObjetivosControlConEscenarios" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelacionObjetivosControlConEscenarios" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblEscenariosObjetivos" runat="server" Text="Relacionar objetivos de control con el escenario" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblNoSeleccion" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblEscenario" runat="server" Text="" /></div>
    <div><asp:Label ID="lblObjetivoElegible" runat="server" Text="Objetivos de control elegibles" /></div>
    <div><asp:Label ID="lblObjetivoSeleccionado" runat="server" Text="Objetivos de control asignados" /></div>
    <div><asp:Label ID="lblNoRelacion" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvListaEscenarioObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay datos para mostrar">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccionarObjetivo" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarObjetivo_CheckedChanged" />
                    <asp:Label ID="lblIdObjetivo" runat="server" Text='<%# Eval("idObjetivo") %>' />
                    <asp:Label ID="lblIdEscenarioObjetivo" runat="server" Text='<%# Eval("idEscenarioObjetivo") %>' Visible="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
        </Columns>
    </asp:GridView></div>
    <div><asp:TextBox ID="txtDetalleObjetivo" runat="server" TextMode="MultiLine" Rows="4" Columns="60" ReadOnly="true" /></div>
    <div><asp:Button ID="btnAsignarTodosObjetivos" runat="server" Text="Asignar todos" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAsignarObjetivo" runat="server" Text="Asignar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnDesasignarObjetivo" runat="server" Text="Desasignar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnDesasignarTodosObjetivos" runat="server" Text="Desasignar todos" CausesValidation="false" /></div>
    <div><asp:GridView ID="gvListaEstudioEscenarioObjetivo" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay objetivos asignados al escenario">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkDesmarcarObjetivo" runat="server" />
                    <asp:Label ID="lblIdObjetivo" runat="server" Text='<%# Eval("idObjetivo") %>' />
                    <asp:Label ID="lblIdEscenarioObjetivoEstudio" runat="server" Text='<%# Eval("idEscenarioObjetivoEstudio") %>' Visible="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnMantenimientoObjetivos" runat="server" Text="Objetivos de control" CausesValidation="false" /></div>
    <div><asp:Button ID="btnMantenimientoRelaciones" runat="server" Text="Relaciones escenario - objetivo" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
