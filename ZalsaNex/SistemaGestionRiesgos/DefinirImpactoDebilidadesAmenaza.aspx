<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="DefinirImpactoDebilidadesAmenaza.aspx.vb" Inherits="ZalsaNex.DefinirImpactoDebilidadesAmenaza" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cDefinirImpactoDebilidadesAmenaza" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoGeneral" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAmenaza" runat="server" Style="display:none" />
    <asp:Label ID="lblTipoPlan" runat="server" Style="display:none" />
    <asp:Label ID="lblIdMonitoreo" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 7: monitoreo de riesgos &gt; Plan de mitigación &gt; Impacto de las debilidades" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblDefinirImpactoDebilidades" runat="server" Text="Definir el impacto de las debilidades de cada amenaza" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaAmenazas" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idEstudioAmenaza" Visible="false" />
            <asp:BoundField DataField="idMonitoreo" Visible="false" />
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Amenaza">
                <ItemTemplate><asp:Label ID="lblDescripcionAmenaza" runat="server" Text='<%# Eval("descripcionAmenaza") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo inherente" />
            <asp:BoundField DataField="descripcionRiesgoDespuesControles" HeaderText="Riesgo después de controles" />
            <asp:BoundField DataField="descripcionPE" HeaderText="Protección existente" />
            <asp:BoundField DataField="descripcionRR" HeaderText="Riesgo residual" />
            <asp:TemplateField HeaderText="Aspectos impactados">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAspectos" runat="server" CommandName="VERASPECTOS" CommandArgument='<%# Eval("idEstudioAmenaza") %>' Text="Ver aspectos" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosAmenaza" runat="server" Visible="false" /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAspectos" runat="server" AutoGenerateColumns="false" Visible="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idFactorI" HeaderText="Código" />
            <asp:BoundField DataField="nombreFactorI" HeaderText="Aspecto" />
            <asp:TemplateField HeaderText="Impactado">
                <ItemTemplate>
                    <asp:CheckBox ID="chkFactor" runat="server" />
                    <asp:Label ID="lblIdFactorImpactadoEstudioAmenaza" runat="server" Text='<%# Eval("idFactorImpactadoEstudioAmenaza") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Comentarios">
                <ItemTemplate><asp:TextBox ID="txtComentarios" runat="server" TextMode="MultiLine" Text='<%# Eval("comentario") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Impacto">
                <ItemTemplate>
                    <asp:DropDownList ID="drpImpacto" runat="server" />
                    <asp:Label ID="lblIdImpactoEmpresa" runat="server" Text='<%# Eval("idImpactoEmpresa") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" Visible="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
