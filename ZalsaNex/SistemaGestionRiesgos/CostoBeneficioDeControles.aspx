<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="CostoBeneficioDeControles.aspx.vb" Inherits="ZalsaNex.CostoBeneficioDeControles" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cCostoBeneficioDeControles" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEmpresa" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenaza" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstudioAmenazaControl" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNumeroVecesAC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblNumeroVecesDC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorInicialAC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorFinalAC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorInicialDC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblValorFinalDC" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRuta" runat="server" Text="Etapa 5 &gt; Análisis costo beneficio de los controles de la amenaza" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPaso" runat="server" Text="Paso 5.2" /></div>
    <div><asp:Label ID="lblCostoBeneficioControles" runat="server" Text="Análisis costo beneficio" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblDatos" runat="server" Visible="false" /></div>
    <div><asp:Label ID="lblMensCostoControles" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:Label ID="lblExitoAnalisis" runat="server" CssClass="mensaje" /></div>
    <table>
        <tr><td colspan="2"><asp:Label ID="lblAC" runat="server" Text="Antes de los controles" /></td></tr>
        <tr><td><asp:Label ID="lblFrecuenciaAD" runat="server" Text="Frecuencia" /></td><td><asp:Label ID="lblFrecuenciaACD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblTotalActivos" runat="server" Text="Valor total de los activos" /></td><td><asp:Label ID="lblActivosD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblRiesgoInherente" runat="server" Text="Riesgo inherente" /></td><td><asp:Label ID="lblRiesgoInherenteD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblFactorAC" runat="server" Text="Factor de exposición (%)" /> <asp:Label ID="lblRangoAntesControles" runat="server" /></td>
            <td><asp:TextBox ID="txtFactorAC" runat="server" />
                <asp:RequiredFieldValidator ID="rfvFactorAC" runat="server" ControlToValidate="txtFactorAC" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" />
                <asp:Label ID="lblFactorACObligatorio" runat="server" Text="*" />
                <asp:CustomValidator ID="cvFactorAc" runat="server" ControlToValidate="txtFactorAC" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblPerdidaSAC" runat="server" Text="Pérdida simple" /></td><td><asp:Label ID="lblPerdidaSACD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPerdidaAAC" runat="server" Text="Pérdida anual" /></td><td><asp:Label ID="lblPerdidaAACD" runat="server" /></td></tr>
        <tr><td colspan="2"><asp:Label ID="lblDC" runat="server" Text="Después de los controles" /></td></tr>
        <tr><td><asp:Label ID="lblFrecuenciaDC" runat="server" Text="Frecuencia" /></td><td><asp:Label ID="lblFrecuenciaDCD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblCostoControles" runat="server" Text="Costo de los controles" /></td><td><asp:Label ID="lblCostoControlesD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblRiesgoResidual" runat="server" Text="Riesgo después de los controles" /></td><td><asp:Label ID="lblRiesgoresidualD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblFactorDC" runat="server" Text="Factor de exposición (%)" /> <asp:Label ID="lblRangoDespuesControles" runat="server" /></td>
            <td><asp:TextBox ID="txtFactorDC" runat="server" />
                <asp:RequiredFieldValidator ID="rfvFactorDC" runat="server" ControlToValidate="txtFactorDC" ErrorMessage="Campo obligatorio" Text="Campo obligatorio" Display="Dynamic" />
                <asp:Label ID="lblFactorDCObligatorio" runat="server" Text="*" />
                <asp:CustomValidator ID="cvFactorDC" runat="server" ControlToValidate="txtFactorDC" Display="Dynamic" /></td></tr>
        <tr><td><asp:Label ID="lblPerdidaSDC" runat="server" Text="Pérdida simple" /></td><td><asp:Label ID="lblPerdidaSDCD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblPerdidaADC" runat="server" Text="Pérdida anual" /></td><td><asp:Label ID="lblPerdidaADCD" runat="server" /></td></tr>
        <tr><td><asp:Label ID="lblBeneficio" runat="server" Text="Beneficio de seguridad" /></td><td><asp:Label ID="lblBeneficioSeguridadD" runat="server" /></td></tr>
    </table>
    <div><telerik:ReportViewer ID="rvReporteGraficaCostosControl" runat="server" Visible="false" ReportSourceUrl="Com.Alvozo.Reportes.ReporteGraficaCostosControl" /></div>
    <div><asp:Button ID="btnCalcularAnalisis" runat="server" Text="Calcular" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" /></div>
</asp:Content>
