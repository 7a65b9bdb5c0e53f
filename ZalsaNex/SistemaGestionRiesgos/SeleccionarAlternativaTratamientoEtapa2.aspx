<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarAlternativaTratamientoEtapa2.aspx.vb" Inherits="ZalsaNex.SeleccionarAlternativaTratamientoEtapa2" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarAlternativaTratamientoEtapa2" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Alternativa de tratamiento de las amenazas" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblSeleccionAlternativaTAmenaza" runat="server" Text="Seleccionar la alternativa de tratamiento de cada amenaza" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <asp:Label ID="lblSinRiesgo" runat="server" CssClass="error" Text="Seleccione al menos una amenaza." Visible="false" />
    <asp:Label ID="lblEscenarioSinAmenaza" runat="server" CssClass="error" Visible="false" />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" DataKeyNames="idEstudioAmenaza" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkAmenaza" runat="server" Visible="false" />
                    <asp:Label ID="lblValorRiesgo" runat="server" Text='<%# Eval("RiesgoInherente") %>' Style="display:none" />
                    <asp:Label ID="lblSeleccion" runat="server" Text='<%# Eval("seleccion") %>' Style="display:none" />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Text='<%# Eval("idEstudioAmenaza") %>' Style="display:none" />
                    <asp:Label ID="lblAlternativa" runat="server" Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Con alternativa">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="RiesgoInherente" HeaderText="Valor" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Alternativa" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDescripcionAmenaza" runat="server" Visible="false" />
    <asp:CheckBoxList ID="chkAlternativa" runat="server" Visible="false" />
    <asp:Label ID="lblAlternativa" runat="server" Style="display:none" />
    <br />
    <asp:Button ID="btnGuardarAlternativa" runat="server" Text="Guardar alternativa" Visible="false" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnReportes" runat="server" Text="Reportes" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
    <asp:Button ID="btnCancelarAlternativa" runat="server" Text="Cancelar" CausesValidation="false" Visible="false" />
</asp:Content>
