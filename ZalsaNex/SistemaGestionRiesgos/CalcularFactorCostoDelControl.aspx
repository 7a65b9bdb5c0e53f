<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CalcularFactorCostoDelControl.aspx.vb" Inherits="ZalsaNex.CalcularFactorCostoDelControl" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCalcularFactorCostoDelControl" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdCosto" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdBeneficio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorPromedio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo efectividad &gt; Factor de costo de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.3" /></div>
    <div><asp:Label ID="lblFactorCosto" runat="server" Text="Factor de costo de los controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" Text="<%$ Resources:Idioma, lblExito %>" /></div>
    <div><asp:GridView ID="gvCostoControl" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="valor" HeaderText="Valor" />
            <asp:BoundField DataField="significadoCosto" HeaderText="Costo" />
            <asp:BoundField DataField="descripcionCosto" HeaderText="Descripción" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:TemplateField HeaderText="Costo">
                <ItemTemplate>
                    <asp:Label ID="lblIdEstudioControl" runat="server" Text='<%# Eval("idEstudioControl") %>' Style="display:none" />
                    <asp:Label ID="lblIdCosto" runat="server" Text='<%# Eval("idCosto") %>' Style="display:none" />
                    <asp:Label ID="lblIdFactorCostoControl" runat="server" Style="display:none" />
                    <asp:DropDownList ID="drpCosto" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="valorEfectividad" HeaderText="Efectividad" />
            <asp:BoundField DataField="totalFactorRedControl" HeaderText="Factor de reducción" />
            <asp:BoundField DataField="factorCostoCosteado" HeaderText="Factor de costo" />
            <asp:TemplateField HeaderText="Amenazas">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAmenazas" runat="server" CommandName="VERAMENAZAS" CommandArgument='<%# Eval("idControl") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatos" runat="server" Visible="false" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="valorTotalActivo" HeaderText="Valor total de los activos" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblPromedioActivos" runat="server" Text="" /></div>
    <div><asp:Button ID="btnVerAnalisis" runat="server" Text="Ver análisis" CausesValidation="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
