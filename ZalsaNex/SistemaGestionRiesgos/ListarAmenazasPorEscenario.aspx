<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarAmenazasPorEscenario.aspx.vb" Inherits="ZalsaNex.ListarAmenazasPorEscenario" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarAmenazasPorEscenario" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioEscenario" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Evaluar la protección ofrecida" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.2" /></div>
    <div><asp:Label ID="lblEvaluarProteccion" runat="server" Text="Evaluar la protección ofrecida por los controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaEscenarios" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEscenario" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionEscenario" HeaderText="Escenario" />
            <asp:TemplateField HeaderText="Terminado">
                <ItemTemplate>
                    <asp:Label ID="lblEstado" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVer" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEstudioEscenario") %>' Text="Ver amenazas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Label ID="lblDatosEscenario" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblNoAmenaza" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvLitaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="proteccionExistente" HeaderText="Protección existente" />
            <asp:TemplateField HeaderText="Evaluación">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEvaluar" runat="server" CommandName="VER" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Evaluar" CausesValidation="false" />
                    <asp:Label ID="lblEstadoAmenaza" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:DropDownList ID="drpReporte" runat="server"><asp:ListItem Value="1" Text="Protección existente por escenario y amenaza" /><asp:ListItem Value="2" Text="Amenazas sin controles" /></asp:DropDownList></div>
    <div><asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
