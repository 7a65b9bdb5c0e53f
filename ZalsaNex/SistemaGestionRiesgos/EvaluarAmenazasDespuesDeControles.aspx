<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="EvaluarAmenazasDespuesDeControles.aspx.vb" Inherits="ZalsaNex.EvaluarAmenazasDespuesDeControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cEvaluarAmenazasDespuesDeControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblidEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRiesgoInherente" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorProbabilidad" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorImpacto" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Evaluar las amenazas después de los controles" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.4" /></div>
    <div><asp:Label ID="lblTituloEvaluarAmenaza" runat="server" Text="Evaluar las amenazas después de los controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblAmenazas" runat="server" Text="Amenazas" /></div>
    <div><asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:TemplateField HeaderText="Evaluada">
                <ItemTemplate>
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Evaluar">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEvaluar" runat="server" CommandName="EVALUAR" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Evaluar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Alternativas">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkAlternativas" runat="server" CommandName="VER_ALTERNATIVAS" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Ver alternativas" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:LinkButton ID="lnkVerReporteGeneral" runat="server" Visible="false" Text="Ver reporte general" CausesValidation="false" /></div>
    <div><asp:LinkButton ID="lnkVerReporteCategoria" runat="server" Visible="false" Text="Ver reporte por categorías" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolverDos" runat="server" Text="Volver" CausesValidation="false" /></div>
    <table id="tblAlternativas" runat="server" visible="false">
        <tr><td><asp:Label ID="lblAlternativas" runat="server" Text="Alternativas de tratamiento de la amenaza" /></td></tr>
        <tr><td><asp:TextBox ID="txtAlternativas" runat="server" TextMode="MultiLine" Rows="4" ReadOnly="true" /></td></tr>
        <tr><td><asp:Button ID="VolverTres" runat="server" Text="Volver" CausesValidation="false" /></td></tr>
    </table>
    <table id="tblEvaluacion" runat="server" visible="false">
        <tr><td colspan="2"><asp:Label ID="lblAmenaza" runat="server" Text="" /></td></tr>
        <tr><td colspan="2"><asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" /></td></tr>
        <tr><td><asp:Label ID="lblFrecuencia" runat="server" Text="Frecuencia después de los controles" /></td>
            <td><asp:DropDownList ID="drpFrecuencia" runat="server" /></td></tr>
        <tr><td colspan="2"><asp:Label ID="lblRangoPerdida" runat="server" Text="Impacto después de los controles" /></td></tr>
        <tr><td colspan="2"><asp:Panel ID="Panel1" runat="server">
            <asp:GridView ID="gvTipoImpacto" runat="server" AutoGenerateColumns="false" CssClass="grilla">
                <Columns>
                    <asp:BoundField DataField="idTipoImpacto" HeaderText="Identificador" />
                    <asp:BoundField DataField="descripcion" HeaderText="Tipo de impacto" />
                    <asp:TemplateField HeaderText="Criterio">
                        <ItemTemplate>
                            <asp:DropDownList ID="drpCriterio" runat="server" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </asp:Panel></td></tr>
        <tr><td colspan="2"><asp:Label ID="lblFaltaImpactoEconomico" runat="server" Visible="false" CssClass="mensaje" Text="Debe seleccionar el criterio del impacto económico." /></td></tr>
        <tr><td><asp:Button ID="btnGuardar" runat="server" Text="Guardar" /></td>
            <td><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></td></tr>
    </table>
</asp:Content>
