<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="FichaTecnicaEGRA.aspx.vb" Inherits="ZalsaNex.FichaTecnicaEGRA" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cFichaTecnicaEGRA" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdAplicacion" runat="server" Style="display:none" />
    <asp:Label ID="lblIdOrigen" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 1 &gt; Ficha técnica de la aplicación" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblFichaTecnica" runat="server" Text="Ficha técnica de la aplicación" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <table>
        <tr>
            <td><asp:Label ID="lblProcesamiento" runat="server" Text="Tipo de procesamiento" /></td>
            <td>
                <asp:CheckBoxList ID="chkTipoProcesamiento" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="0" Text="En línea" />
                    <asp:ListItem Value="1" Text="Por lotes" />
                </asp:CheckBoxList>
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblUsuarios" runat="server" Text="Usuarios" /></td>
            <td>
                <asp:CheckBoxList ID="chkUsuarios" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="1" Text="Internos" />
                    <asp:ListItem Value="0" Text="Externos" />
                </asp:CheckBoxList>
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblOrigen" runat="server" Text="Origen del sistema" /></td>
            <td>
                <asp:RadioButtonList ID="rbnlOrigenSistema" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Value="0" Text="Sin definir" />
                    <asp:ListItem Value="1" Text="Desarrollo propio" />
                    <asp:ListItem Value="2" Text="Adquirido" />
                    <asp:ListItem Value="3" Text="Tercerizado" />
                </asp:RadioButtonList>
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblFechaInicio" runat="server" Text="Fecha de inicio del proyecto" /></td>
            <td>
                <asp:TextBox ID="txtFechaInicio" runat="server" />
                <asp:Button ID="btnSeleccionarFecha" runat="server" Text="..." CausesValidation="false" />
                <asp:Calendar ID="cdFechaInicio" runat="server" Visible="false" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblDuracion" runat="server" Text="Duración del proyecto" /></td>
            <td>
                <asp:TextBox ID="txtDuracionP" runat="server" MaxLength="100" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblCosto" runat="server" Text="Costo del proyecto" /></td>
            <td>
                <asp:TextBox ID="txtCosto" runat="server" MaxLength="100" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblJefe" runat="server" Text="Jefe del proyecto" /></td>
            <td>
                <asp:TextBox ID="txtJefe" runat="server" MaxLength="200" />
            </td>
        </tr>
        <tr>
            <td><asp:Label ID="lblParticipantes" runat="server" Text="Participantes" /></td>
            <td>
                <asp:TextBox ID="txtParticipantes" runat="server" TextMode="MultiLine" MaxLength="2000" />
                <asp:CustomValidator ID="cvParticipantes" runat="server" ControlToValidate="txtParticipantes" Display="Dynamic" CssClass="error" />
            </td>
        </tr>
    </table>
    <asp:LinkButton ID="lnkSiguiente" runat="server" Text="Siguiente" CausesValidation="false" />
    <asp:Label ID="lblSiguiente" runat="server" Text="(requerimientos)" />
    <br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnModificar" runat="server" Text="Modificar" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnCancelar" runat="server" Text="Cancelar" CausesValidation="false" />
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
