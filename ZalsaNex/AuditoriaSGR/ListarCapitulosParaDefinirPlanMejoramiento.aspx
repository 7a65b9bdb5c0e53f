<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ListarCapitulosParaDefinirPlanMejoramiento.aspx.vb" Inherits="ZalsaNex.ListarCapitulosParaDefinirPlanMejoramiento" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cListarCapitulosParaDefinirPlanMejoramiento" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanMejoramientoAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría del SGR / Plan de mejoramiento / Definición del plan" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Acciones de mejoramiento de los capítulos incumplidos" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" />
    <asp:GridView ID="gvListaCapitulos" runat="server" AutoGenerateColumns="false" CssClass="grilla" AllowPaging="true" PageSize="20" DataKeyNames="idPlanMejoramientoAuditoria">
        <Columns>
            <asp:TemplateField HeaderText="Código">
                <ItemTemplate><asp:Label ID="lblIdCapitulo" runat="server" Text='<%# Eval("idCapitulo") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Capítulo">
                <ItemTemplate><asp:Label ID="lblDescripcionCapitulo" runat="server" Text='<%# Eval("descripcionCapitulo") %>' /></ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Protección existente">
                <ItemTemplate>
                    <asp:Label ID="lblProteccion" runat="server" Text='<%# Eval("proteccionExistente") %>' />
                    <asp:Label ID="lblColor" runat="server" Text='<%# Eval("colorNivel") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Acciones de mejoramiento">
                <ItemTemplate>
                    <asp:LinkButton ID="lnkVerAcciones" runat="server" CommandName="VERACCIONES" CommandArgument='<%# Eval("idPlanMejoramientoAuditoria") %>' Text="Ver acciones" CausesValidation="false" />
                    <asp:Label ID="lblSi" runat="server" Text='<%# Eval("terminado") %>' Style="display:none" />
                    <asp:Label ID="lblTerminado" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblDatosCapitulo" runat="server" Visible="false" /><br />
    <asp:Label ID="lblNoAccionMejoramiento" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" />
    <asp:GridView ID="gvListaAcciones" runat="server" AutoGenerateColumns="false" CssClass="grilla" Visible="false">
        <Columns>
            <asp:BoundField DataField="idAccionMejoramientoAuditoria" HeaderText="Código" />
            <asp:BoundField DataField="descripcionAccion" HeaderText="Acción" />
            <asp:BoundField DataField="alternativa" HeaderText="Alternativa" />
            <asp:BoundField DataField="prioridad" HeaderText="Prioridad" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditarAccion" runat="server" CommandName="EDITAR ACCION" CommandArgument='<%# Eval("idAccionMejoramientoAuditoria") %>' Text="Editar" CausesValidation="false" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnReporte" runat="server" Text="Reporte" CausesValidation="false" Visible="false" />
    <asp:Button ID="btnAdicionarAT" runat="server" Text="Adicionar acción" Visible="false" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
