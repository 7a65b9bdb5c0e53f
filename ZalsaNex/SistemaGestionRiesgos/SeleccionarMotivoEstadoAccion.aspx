<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="SeleccionarMotivoEstadoAccion.aspx.vb" Inherits="ZalsaNex.SeleccionarMotivoEstadoAccion" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cSeleccionarMotivoEstadoAccion" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <div><asp:Label ID="lblIdEstudio" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdAccionTratamiento" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblIdEstadoAccion" runat="server" Text="" Style="display:none" /></div>
    <div><asp:Label ID="lblRutaCuatro" runat="server" Text="Etapa 4 &gt; Ejecutar el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblRutaSiete" runat="server" Text="Etapa 7 &gt; Ejecutar el seguimiento" Visible="false" /></div>
    <div><asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" /></div>
    <div><asp:Label ID="lblNombreEmpresa" runat="server" Text="" /></div>
    <div><asp:Label ID="lblEstudio" runat="server" Text="Estudio:" /></div>
    <div><asp:Label ID="lblNombreEstudio" runat="server" Text="" /></div>
    <div><asp:Label ID="lblPasoCuatro" runat="server" Text="Paso 4.4" Visible="false" /></div>
    <div><asp:Label ID="lblPasoSiete" runat="server" Text="Paso 7.3" Visible="false" /></div>
    <div><asp:Label ID="lblSeleccionarMotivo" runat="server" Text="Motivos del estado de la acción" /></div>
    <div><uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" /></div>
    <div><asp:Label ID="lblAccionTratamiento" runat="server" Text="" /></div>
    <div><asp:Label ID="lblMotivosEstado" runat="server" Text="Seleccione los motivos del estado" /></div>
    <div><asp:Label ID="lblNoMotivos" runat="server" Visible="false" CssClass="mensaje" /></div>
    <div><asp:GridView ID="gvListaMotivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField HeaderText="Seleccionar">
                <ItemTemplate>
                    <asp:CheckBox ID="chkMotivo" runat="server" />
                    <asp:Label ID="lblSeleccionado" runat="server" Text='<%# Eval("seleccionado") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idMotivoEstadoRecomendacion" HeaderText="Identificador" />
            <asp:BoundField DataField="motivo" HeaderText="Motivo" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="lnkEditar" runat="server" CommandName="EDITAR" CommandArgument='<%# Eval("idMotivoEstadoRecomendacion") %>' Text="Editar" CausesValidation="false" />
                    <asp:LinkButton ID="lnkEliminar" runat="server" CommandName="ELIMINAR" CommandArgument='<%# Eval("idMotivoEstadoRecomendacion") %>' Text="Eliminar" CausesValidation="false" OnClientClick="return confirm('¿Desea eliminar el registro?');" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView></div>
    <div><asp:Button ID="btnAgregar" runat="server" Text="Agregar motivo" CausesValidation="false" /></div>
    <div><asp:Button ID="btnVolver" runat="server" Text="Guardar y volver" CausesValidation="false" /></div>
</asp:Content>
