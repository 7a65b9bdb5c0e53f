<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CostoControlesEnEstudio.aspx.vb" Inherits="ZalsaNex.CostoControlesEnEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCostoControlesEnEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo efectividad &gt; Factores de costo de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.3" /></div>
    <div><asp:Label ID="lblFactoresDeCostoControl" runat="server" Text="Factores de costo de los controles del estudio" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:BoundField DataField="costo" HeaderText="Costo" />
            <asp:BoundField DataField="valorEfectividad" HeaderText="Efectividad" />
            <asp:BoundField DataField="totalFactorRedControl" HeaderText="Factor de reducción" />
            <asp:BoundField DataField="factorCostoCosteado" HeaderText="Factor de costo" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
