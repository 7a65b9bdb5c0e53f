<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AnalisisCostoControlPorAmenaza.aspx.vb" Inherits="ZalsaNex.AnalisisCostoControlPorAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAnalisisCostoControlPorAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo beneficio &gt; Costo de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.2" /></div>
    <div><asp:Label ID="lblCostoBeneficioControles" runat="server" Text="Costo de los controles de la amenaza" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblMensCostoControles" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvDatosControl" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Identificador">
                <ItemTemplate>
                    <asp:Label ID="lblIdControl" runat="server" Text='<%# Eval("idControl") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Control">
                <ItemTemplate>
                    <asp:Label ID="lblDescripcionControl" runat="server" Text='<%# Eval("descripcionControl") %>' />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="claseControl" HeaderText="Clase" />
            <asp:BoundField DataField="tipoControl" HeaderText="Tipo" />
            <asp:BoundField DataField="costoTotControl" HeaderText="Costo total" />
            <asp:TemplateField HeaderText="Costos">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerControles" runat="server" CommandName="VERCONTROLES" CommandArgument='<%# Eval("idEstudioAmenazaControl") %>' Text="Costos" CausesValidation="false" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("estado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatos" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblExitoControl" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblAdquisicion" runat="server" Text="Costo de adquisición" Visible="false" /> <asp:TextBox ID="txtAdquisicion" runat="server" Visible="false" />
        <asp:CustomValidator ID="cvCostoAdquisicion" runat="server" ControlToValidate="txtAdquisicion" Display="Dynamic" /></div>
    <div><asp:Label ID="lblInstalacion" runat="server" Text="Costo de instalación" Visible="false" /> <asp:TextBox ID="txtInstalacion" runat="server" Visible="false" />
        <asp:CustomValidator ID="cvCostoInstalacion" runat="server" ControlToValidate="txtInstalacion" Display="Dynamic" /></div>
    <div><asp:Label ID="lblOperacion" runat="server" Text="Costo de operación" Visible="false" /> <asp:TextBox ID="txtOperacion" runat="server" Visible="false" />
        <asp:CustomValidator ID="cvCostoOperacion" runat="server" ControlToValidate="txtOperacion" Display="Dynamic" /></div>
    <div><asp:Label ID="lblMantenimiento" runat="server" Text="Costo de mantenimiento" Visible="false" /> <asp:TextBox ID="txtMantenimiento" runat="server" Visible="false" />
        <asp:CustomValidator ID="cvCostoMantenimiento" runat="server" ControlToValidate="txtMantenimiento" Display="Dynamic" /></div>
    <div><asp:Label ID="lblCosto" runat="server" Text="Costo total" Visible="false" /> <asp:Label ID="lblCostoTotal" runat="server" Visible="false" /></div>
    <div><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
