<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="RelacionAmenazasRiesgosEstudio.aspx.vb" Inherits="ZalsaNex.RelacionAmenazasRiesgosEstudio" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cRelacionAmenazasRiesgosEstudio" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudio" runat="server" Style="display:none" />
    <asp:Label ID="lblIdEstudioCategoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdCategoriaRiesgo" runat="server" Style="display:none" />
    <asp:Label ID="lblMensajeBorrado" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Estudios de riesgo &gt; Etapa 2 &gt; Asignar amenazas a los riesgos" /><br />
    <asp:Label ID="lblEmpresa" runat="server" Text="Empresa: " /><asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblEstudio" runat="server" Text="Estudio: " /><asp:Label ID="lblNombreEstudio" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblRelacionAmenazasRiesgos" runat="server" Text="Relación de amenazas con la categoría de riesgo" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:Label ID="lblCategoria" runat="server" Text="Categoría de riesgo: " /><asp:Label ID="lblNombreCategoria" runat="server" /><br />
    <asp:Label ID="lblNoSeleccion" runat="server" CssClass="error" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="exito" />
    <table>
        <tr>
            <td><asp:Label ID="lblAmenazasElegibles" runat="server" Text="Amenazas de la categoría" /></td>
            <td></td>
            <td><asp:Label ID="lblAmenazasSeleccionadas" runat="server" Text="Amenazas del estudio" /><asp:Label ID="lblAsterisco" runat="server" Text="*" /></td>
        </tr>
        <tr>
            <td style="vertical-align:top">
                <asp:Label ID="lblNoRelacion" runat="server" Visible="false" />
                <asp:Label ID="lblNoAmenaza" runat="server" Visible="false" />
                <asp:GridView ID="gvListaAmenazasRiesgo" runat="server" AutoGenerateColumns="false" DataKeyNames="idRiesgoAmenaza" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkSeleccionarAmenaza" runat="server" AutoPostBack="true" OnCheckedChanged="chkSeleccionarAmenaza_CheckedChanged" />
                                <asp:Label ID="lblSeleccion" runat="server" Text='<%# Eval("seleccion") %>' Style="display:none" />
                                <asp:Label ID="lblIdRiesgoAmenaza" runat="server" Text='<%# Eval("idRiesgoAmenaza") %>' Style="display:none" />
                                <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                                <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
                        <asp:BoundField DataField="idCategoriaRiesgo" HeaderText="Categoría" />
                    </Columns>
                </asp:GridView>
                <asp:TextBox ID="txtDescripcionAmenaza" runat="server" TextMode="MultiLine" ReadOnly="true" />
            </td>
            <td style="vertical-align:middle">
                <asp:Button ID="btnAsignarAmenazaTodas" runat="server" Text="&gt;&gt;" CausesValidation="false" /><br />
                <asp:Button ID="btnAsignarAmenaza" runat="server" Text="&gt;" CausesValidation="false" /><br />
                <asp:Button ID="btnDesasignarAmenaza" runat="server" Text="&lt;" CausesValidation="false" /><br />
                <asp:Button ID="btnDesasignarAmenazaTodas" runat="server" Text="&lt;&lt;" CausesValidation="false" />
            </td>
            <td style="vertical-align:top">
                <asp:GridView ID="gvCategoriaAmenazaEstudio" runat="server" AutoGenerateColumns="false" DataKeyNames="idRiesgoAmenazaEstudio" CssClass="grilla">
                    <Columns>
                        <asp:TemplateField>
                            <ItemTemplate>
                                <asp:CheckBox ID="chkDesmarcarAmenaza" runat="server" />
                                <asp:Label ID="lblIdAmenaza" runat="server" Text='<%# Eval("idAmenaza") %>' Style="display:none" />
                                <asp:Label ID="lblIdEstudioCategoria" runat="server" Text='<%# Eval("idEstudioCategoria") %>' Style="display:none" />
                                <asp:Label ID="lblIdRiesgoAmenaza" runat="server" Text='<%# Eval("idRiesgoAmenaza") %>' Style="display:none" />
                                <asp:Label ID="lblIdRiesgoAmenazaEstudio" runat="server" Text='<%# Eval("idRiesgoAmenazaEstudio") %>' Style="display:none" />
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="idAmenaza" HeaderText="Código" />
                        <asp:BoundField DataField="descripcionAmenaza" HeaderText="Amenaza" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
    <asp:Button ID="btnMantenimientoAmenazas" runat="server" CausesValidation="false" />
    <asp:Button ID="btnMantenimientoRelaciones" runat="server" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
