<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EstablecerRelacionObjetivosControlConAmenazas.aspx.vb" Inherits="ZalsaNex.EstablecerRelacionObjetivosControlConAmenazas" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEstablecerRelacionObjetivosControlConAmenazas" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenarioObjetivoEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdObjetivo" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblMensajeBorrado" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 3 &gt; Elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Etapa 3: elaborar mapa de riesgos" /></div>
    <div><asp:Label ID="lblAmenazasObjetivos" runat="server" Text="Relacionar amenazas con el objetivo de control" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblNoSeleccion" runat="server" Text="" Visible="false" /></div>
    <div><asp:Label ID="lblObjetivo" runat="server" Text="" /></div>
    <div><asp:Label ID="lblAmenazasElegibles" runat="server" Text="Amenazas elegibles" /></div>
    <div><asp:Label ID="lblAmenazasSeleccionadas" runat="server" Text="Amenazas asignadas" /></div>
    <div><asp:Label ID="lblNoExisteParaRelacion" runat="server" Text="" Visible="false" /></div>
    <div><asp:GridView ID="gvListaEscenarioAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay datos para mostrar">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkSeleccionarAmenaza" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarAmenaza_CheckedChanged" />
                    <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' />
                    <asp:Label ID="lblIdEstudioAmenazaEscenario" runat="server" Text='<%# Eval("idEstudioAmenazaEscenario") %>' Visible="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnAsignarTodasAmenazas" runat="server" Text="Asignar todas" CausesValidation="false" /></div>
    <div><asp:Button ID="btnAsignarAmenaza" runat="server" Text="Asignar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnDesasignarAmenaza" runat="server" Text="Desasignar" CausesValidation="false" /></div>
    <div><asp:Button ID="btnDesasignarTodasAmenazas" runat="server" Text="Desasignar todas" CausesValidation="false" /></div>
    <div><asp:GridView ID="gvListaEstudioAmenazaObjetivo" runat="server" AutoGenerateColumns="false" CssClass="grilla" EmptyDataText="No hay amenazas asignadas al objetivo">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkDesmarcarAmenaza" runat="server" />
                    <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' />
                    <asp:Label ID="lblIdEstudioAmenazaObjetivo" runat="server" Text='<%# Eval("idEstudioAmenazaObjetivo") %>' Visible="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblAmenaza" runat="server" Text="Amenaza" /></div>
    <div><asp:TextBox ID="txtDescripcionAmenaza" runat="server" ReadOnly="true" Columns="60" /></div>
    <div><asp:TextBox ID="txtDetalleAmenaza" runat="server" TextMode="MultiLine" Rows="4" Columns="60" ReadOnly="true" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
