<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="AlcanceControlesPorEstudio.aspx.vb" Inherits="ZalsaNex.AlcanceControlesPorEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cAlcanceControlesPorEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Alcance de los controles en el estudio" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.1.3" /></div>
    <div><asp:Label ID="lblAlcanceControlesEstudio" runat="server" Text="Alcance de los controles en el estudio" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaControles" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20">
        <Columns>
            <asp:BoundField DataField="idControl" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionControl" HeaderText="Control" />
            <asp:TemplateField HeaderText="Amenazas">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVERAMENAZAS" runat="server" CommandName="VERAMENAZAS" CommandArgument='<%# Eval("idControl") %>' Text='<%# Eval("totalAmenazas") %>' CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Categorías de riesgo">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVERCATEGORIAS" runat="server" CommandName="VERCATEGORIAS" CommandArgument='<%# Eval("idControl") %>' Text='<%# Eval("totalRiesgos") %>' CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Escenarios">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVERESCENARIOS" runat="server" CommandName="VERESCENARIOS" CommandArgument='<%# Eval("idControl") %>' Text='<%# Eval("totalEscenarios") %>' CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Objetivos de control">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVEROBJETIVOS" runat="server" CommandName="VEROBJETIVOS" CommandArgument='<%# Eval("idControl") %>' Text='<%# Eval("totalObjetivos") %>' CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatos" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaCategoriaRiesgo" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionCategoria" HeaderText="Categoría de riesgo" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idEscenario" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idObjetivo" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionObjetivo" HeaderText="Objetivo de control" />
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
