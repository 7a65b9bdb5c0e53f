<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CostoEfectividadDeControles.aspx.vb" Inherits="ZalsaNex.CostoEfectividadDeControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCostoEfectividadDeControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo efectividad de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.3" /></div>
    <div><asp:Label ID="lblCostoEfectividadControles" runat="server" Text="Análisis costo efectividad de los controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Identificador">
                <ItemTemplate>
                    <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Amenaza">
                <ItemTemplate>
                    <asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="riesgoInherente" HeaderText="Valor del riesgo inherente" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="riesgoDespuesControles" HeaderText="Valor del riesgo después de controles" />
            <asp:TemplateField HeaderText="Riesgo después de controles">
                <ItemTemplate>
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <asp:Label ID="lblRiesgoDespuesControles" runat="server" Text='<%# Eval("descripcionRiesgoDespuesControles") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="reduccionAmenaza" HeaderText="Reducción de la amenaza" />
            <asp:TemplateField HeaderText="Controles">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerControles" runat="server" CommandName="VERCONTROLES" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Ver controles" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatos" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblNoAnalisis" runat="server" Visible="false" CssClass="mensaje" Text="No se ha realizado el análisis costo beneficio de los controles de la amenaza." /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="descripcionEfectividad" HeaderText="Efectividad" />
            <asp:BoundField DataField="aporteControl" HeaderText="Aporte del control" />
            <asp:BoundField DataField="factorRedControl" HeaderText="Factor de reducción" />
            <asp:BoundField DataField="costoTotalControl" HeaderText="Costo total" />
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkFactorCosto" runat="server" Text="Calcular el factor de costo de los controles" CausesValidation="false" /></div>
    <div><asp:Label ID="lblFactorCosto" runat="server" Text="El factor de costo relaciona el costo de cada control con su aporte." /></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
