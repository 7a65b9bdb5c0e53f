<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerAmenazasAnalisisCostoBeneficio.aspx.vb" Inherits="ZalsaNex.VerAmenazasAnalisisCostoBeneficio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerAmenazasAnalisisCostoBeneficio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo beneficio de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.2" /></div>
    <div><asp:Label ID="lblCostoBeneficioControles" runat="server" Text="Análisis costo beneficio de los controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Costo de los controles">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerControles" runat="server" CommandName="VERCONTROLES" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Costos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Análisis costo beneficio">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAnalisis" runat="server" CommandName="VERANALISIS" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Análisis" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Estado">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporteCostoControles" runat="server" Text="Reporte de costo de los controles" CausesValidation="false" /></div>
    <div><asp:Button ID="btnReporteCostoBeneficio" runat="server" Text="Reporte costo beneficio" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
