<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="VerReporteGeneralEvalAmenazasDDControles.aspx.vb" Inherits="ZalsaNex.VerReporteGeneralEvalAmenazasDDControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cVerReporteGeneral" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 4 &gt; Evaluación de amenazas después de controles &gt; Reporte general" /></div>
    <div><asp:Label ID="lblEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 4.8" /></div>
    <div><asp:Label ID="lblReporteGeneral" runat="server" Text="Reporte general de la evaluación de amenazas después de controles" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:GridView ID="gvListaAmenazasUno" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="frecuenciaAC" HeaderText="Frecuencia antes de controles" />
            <asp:BoundField DataField="frecuenciaDC" HeaderText="Frecuencia después de controles" />
            <asp:BoundField DataField="rangoPerdidaAC" HeaderText="Rango de pérdida antes de controles" />
            <asp:BoundField DataField="rangoPerdidaDC" HeaderText="Rango de pérdida después de controles" />
        </Columns>
    </asp:GridView></div>
    <div><asp:GridView ID="gvListaAmenaza" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="idAmenaza" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
            <asp:BoundField DataField="valorProbabilidad" HeaderText="Valor probabilidad antes de controles" />
            <asp:BoundField DataField="descripcionProbabilidad" HeaderText="Probabilidad antes de controles" />
            <asp:BoundField DataField="valorProbabilidadDC" HeaderText="Valor probabilidad después de controles" />
            <asp:BoundField DataField="probabilidadDC" HeaderText="Probabilidad después de controles" />
            <asp:BoundField DataField="valorImpacto" HeaderText="Valor impacto antes de controles" />
            <asp:BoundField DataField="descripcionImpacto" HeaderText="Impacto antes de controles" />
            <asp:BoundField DataField="valorImpactoDC" HeaderText="Valor impacto después de controles" />
            <asp:BoundField DataField="impactoDC" HeaderText="Impacto después de controles" />
            <asp:TemplateField Visible="false">
                <ItemTemplate><asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField Visible="false">
                <ItemTemplate><asp:Label ID="lblColorDC" runat="server" Text='<%# Eval("colorNivelRR") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="colorNivelRR" Visible="false" />
            <asp:BoundField DataField="riesgoInherente" HeaderText="Valor riesgo antes de controles" />
            <asp:BoundField DataField="descripcionRiesgoInherente" HeaderText="Riesgo antes de controles" />
            <asp:BoundField DataField="riesgoDespuesControles" HeaderText="Valor riesgo después de controles" />
            <asp:BoundField DataField="descripcionRiesgoDespuesControles" HeaderText="Riesgo después de controles" />
        </Columns>
    </asp:GridView></div>
    <div><asp:DropDownList ID="drpReportes" runat="server">
        <asp:ListItem Value="2" Text="Evaluación de amenazas por agente generador" />
        <asp:ListItem Value="3" Text="Resumen de la evaluación de amenazas por agente y segmento" />
        <asp:ListItem Value="4" Text="Evaluación de amenazas por segmento" />
        <asp:ListItem Value="5" Text="Comparación de frecuencia y rango antes y después de controles" />
        <asp:ListItem Value="6" Text="Comparación del riesgo antes y después de controles" />
    </asp:DropDownList>
        <asp:Button ID="btnReporte" runat="server" Text="Ver reporte" CausesValidation="false" />
        <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
