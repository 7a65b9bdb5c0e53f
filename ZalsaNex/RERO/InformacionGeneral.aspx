<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="InformacionGeneral.aspx.vb" Inherits="ZalsaNex.InformacionGeneral" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cInformacionGeneral" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEventoOperativo" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblProvisionAUtilizarAntes" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblIdCategoriaRiesgoAntes" runat="server" Style="display:none" />
    <asp:Label ID="lblValorSaldoProvisionAntes" runat="server" Style="display:none" Text="" /><br />
    <asp:Label ID="lblRuta" runat="server" Text="Ruta: RERO &gt; Registro de eventos &gt; Información general" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /><br />
    <asp:Label ID="lblNombreEmpresa" runat="server" Text="" /><br />
    <asp:Label ID="lblPaso" runat="server" Text="Registro de evento de riesgo operativo" /><br />
    <asp:Label ID="lblInformacionGeneral" runat="server" Text="Información general del evento" /><br />
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCambioCategoriaNopermitido" runat="server" Visible="false" Text="La categoría no se puede cambiar porque el evento ya tiene análisis." /><br />
    <asp:Label ID="lblExito" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblDescripcionEvento" runat="server" Text="Nombre del evento" /><br />
    <asp:TextBox ID="txtDescripcionEvento" runat="server" MaxLength="200" />
    <asp:RequiredFieldValidator ID="rfvDescripcionEvento" runat="server" ControlToValidate="txtDescripcionEvento" ErrorMessage="Escriba el nombre del evento." Display="Dynamic" />
    <asp:Label ID="lblNombreObligatorio" runat="server" Text="*" /><br />
    <asp:Label ID="lblDetalleEvento" runat="server" Text="Descripción" /><br />
    <asp:TextBox ID="txtDescripcionDetallada" runat="server" TextMode="MultiLine" MaxLength="500" />
    <asp:RequiredFieldValidator ID="rfvDetalleEvento" runat="server" ControlToValidate="txtDescripcionDetallada" ErrorMessage="Escriba la descripción del evento." Display="Dynamic" />
    <asp:Label ID="lblDescripcionObligatorio" runat="server" Text="*" /><br />
    <asp:CustomValidator ID="cvDescripcionDetallada" runat="server" ControlToValidate="txtDescripcionDetallada" Display="Dynamic" />
    <asp:Label ID="lblFechaIncio" runat="server" Text="Fecha de inicio" /><br />
    <asp:Label ID="lblFechaFin" runat="server" Text="Fecha de finalización" /><br />
    <asp:Label ID="lblFechaDescubrimiento" runat="server" Text="Fecha de descubrimiento" /><br />
    <asp:Label ID="lblFechaContabilizacion" runat="server" Text="Fecha de contabilización" /><br />
    <asp:DropDownList ID="drpFechaIncio" runat="server" AutoPostBack="true" CausesValidation="false" />
    <asp:Calendar ID="cdFechaIncio" runat="server" Visible="false" />
    <asp:DropDownList ID="drpFechaFin" runat="server" AutoPostBack="true" CausesValidation="false" />
    <asp:Calendar ID="cdFechaFin" runat="server" Visible="false" />
    <asp:DropDownList ID="drpFechaDescubrimiento" runat="server" AutoPostBack="true" CausesValidation="false" />
    <asp:Calendar ID="cdFechaDescubrimiento" runat="server" Visible="false" />
    <asp:DropDownList ID="drpFechaContabilizacion" runat="server" AutoPostBack="true" CausesValidation="false" />
    <asp:Calendar ID="cdFechaContabilizacion" runat="server" Visible="false" />
    <asp:Label ID="lblFechaInicioNoValida" runat="server" Visible="false" CssClass="error" Text="La fecha de inicio no es válida." /><br />
    <asp:Label ID="lblFechaFinNoValida" runat="server" Visible="false" CssClass="error" Text="La fecha de finalización no puede ser anterior a la fecha de inicio." /><br />
    <asp:Label ID="lblFechaDescubrimientoNoValido" runat="server" Visible="false" CssClass="error" Text="La fecha de descubrimiento no puede ser anterior a la fecha de inicio." /><br />
    <asp:Label ID="lblFechaContabilizacionNoValida" runat="server" Visible="false" CssClass="error" Text="La fecha de contabilización no puede ser anterior a la fecha de inicio." /><br />
    <asp:Label ID="lblCuantiaMonedaLegal" runat="server" Text="Cuantía en moneda legal" /><br />
    <asp:TextBox ID="txtCuantiaMonedaLegal" runat="server" />
    <asp:CustomValidator ID="cvCuantiaMonedaLegal" runat="server" ControlToValidate="txtCuantiaMonedaLegal" Display="Dynamic" />
    <asp:Label ID="lblDivisa" runat="server" Text="Divisa" /><br />
    <asp:DropDownList ID="drpDivisa" runat="server" />
    <asp:Label ID="lblCuantiaMonedaExtranjera" runat="server" Text="Cuantía en moneda extranjera" /><br />
    <asp:TextBox ID="txtCuantiaMonedaExtranjera" runat="server" />
    <asp:CustomValidator ID="cvCuantiaMonedaExtranjera" runat="server" ControlToValidate="txtCuantiaMonedaExtranjera" Display="Dynamic" />
    <asp:Label ID="lblCuantiaRecuperada" runat="server" Text="Cuantía recuperada" /><br />
    <asp:TextBox ID="txtCuantiaRecuperada" runat="server" />
    <asp:CustomValidator ID="cvCuantiaRecuperada" runat="server" ControlToValidate="txtCuantiaRecuperada" Display="Dynamic" />
    <asp:Label ID="lblCuantiaRecuperadaPorSeguro" runat="server" Text="Cuantía recuperada por seguro" /><br />
    <asp:TextBox ID="txtCuantiaRecuperadaPorSeguro" runat="server" />
    <asp:CustomValidator ID="cvCuantiaRecuperadaPorSeguro" runat="server" ControlToValidate="txtCuantiaRecuperadaPorSeguro" Display="Dynamic" />
    <asp:Label ID="lblPerdidaNeta" runat="server" Text="Pérdida neta" /><br />
    <asp:Label ID="lblValorPerdidaNeta" runat="server" Text="0" /><br />
    <asp:Label ID="lblCategoriaRiesgo" runat="server" Text="Categoría de riesgo" /><br />
    <asp:DropDownList ID="drpCategoriaRiesgo" runat="server" AutoPostBack="true" CausesValidation="false" />
    <asp:Label ID="lblSaldoProvision" runat="server" Text="Saldo de provisión" /><br />
    <asp:Label ID="lblValorSaldoProvision" runat="server" Text="0" /><br />
    <asp:Label ID="lblNoExisteSaldo" runat="server" Visible="false" Text="" /><br />
    <asp:Label ID="lblProvisionUtilizar" runat="server" Text="Provisión a utilizar" /><br />
    <asp:TextBox ID="txtProvisionUtilizar" runat="server" />
    <asp:CustomValidator ID="cvProvisionUtilizar" runat="server" ControlToValidate="txtProvisionUtilizar" Display="Dynamic" />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnCancelar" runat="server" CausesValidation="false" Text="Cancelar" />
    <asp:Button ID="btnVolver" runat="server" CausesValidation="false" Text="Volver" />
</asp:Content>
