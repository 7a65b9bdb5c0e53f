<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="PlaneacionAuditoriaSGR.aspx.vb" Inherits="ZalsaNex.PlaneacionAuditoriaSGR" MasterPageFile="~/LayoutInterno.Master" %>
<asp:Content ID="cPlaneacionAuditoriaSGR" ContentPlaceHolderID="ContenidoPrincipal" runat="server">
    <asp:Label ID="lblIdEmpresa" runat="server" Style="display:none" />
    <asp:Label ID="lblIdPlanAuditoria" runat="server" Style="display:none" />
    <asp:Label ID="lblOpcion" runat="server" Style="display:none" />
    <asp:Label ID="lblRuta" runat="server" Text="Auditoría / Planeación" /><br />
    <asp:Label ID="lblNomEmpresa" runat="server" Text="Empresa:" />
    <asp:Label ID="lblNombreEmpresa" runat="server" /><br />
    <asp:Label ID="lblPaso" runat="server" />
    <h2><asp:Label ID="lblTitulo" runat="server" Text="Planeación de la auditoría" /></h2>
    <uc:UCErroresLogicaNegocio ID="ucErroresLN" runat="server" Visible="false" />
    <asp:Label ID="lblExito" runat="server" Visible="false" CssClass="mensaje" />
    <h3><asp:Label ID="lblSelObjetivos" runat="server" Text="Objetivos de la auditoría" /></h3>
    <asp:GridView ID="gvObjetivos" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkObjetivo" runat="server" />
                    <asp:Label ID="lblIdPlanObjetivoAuditoria" runat="server" Text='<%# Eval("idPlanAudObjetivo") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="idObjetivoAuditoria" HeaderText="Identificador" />
            <asp:BoundField DataField="descripcionObjetivoAud" HeaderText="Objetivo" />
            <asp:BoundField DataField="detalleObjetivoAud" HeaderText="Detalle" />
        </Columns>
    </asp:GridView>
    <asp:Button ID="btnMantObjetivos" runat="server" Text="Mantenimiento de objetivos" CausesValidation="false" />
    <h3><asp:Label ID="lblAlcance" runat="server" Text="Alcance" /></h3>
    <asp:TextBox ID="txtAlcance" runat="server" TextMode="MultiLine" MaxLength="1000" Rows="4" Columns="60" />
    <asp:CustomValidator ID="cvAlcance" runat="server" ControlToValidate="txtAlcance" Display="Dynamic" />
    <asp:Label ID="lblMaximoCaracterDetalle" runat="server" Text="Máximo 1000 caracteres" />
    <h3><asp:Label ID="lblActividades" runat="server" Text="Actividades de la auditoría" /></h3>
    <asp:GridView ID="gvActividades" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkActividad" runat="server" />
                    <asp:Label ID="lblIdActividadAuditoria" runat="server" Text='<%# Eval("idActividadAuditoria") %>' Style="display:none" />
                    <asp:Label ID="lblSeleccion" runat="server" Text='<%# Eval("seleccion") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="Actividad" HeaderText="Actividad" />
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblAuditores" runat="server" Text="Auditores" /></h3>
    <asp:GridView ID="gvAuditores" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:CheckBox ID="chkAuditor" runat="server" />
                    <asp:Label ID="lblIdAuditorPlan" runat="server" Text='<%# Eval("idAuditorPlan") %>' Style="display:none" />
                    <asp:Label ID="lblIdUsuario" runat="server" Text='<%# Eval("idUsuario") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="nombre" HeaderText="Auditor" />
        </Columns>
    </asp:GridView>
    <h3><asp:Label ID="lblCronograma" runat="server" Text="Cronograma" /></h3>
    <asp:GridView ID="gvCronograma" runat="server" AutoGenerateColumns="false" CssClass="grilla">
        <Columns>
            <asp:BoundField DataField="Actividad" HeaderText="Actividad" />
            <asp:TemplateField HeaderText="Horas">
                <ItemTemplate>
                    <asp:TextBox ID="txtHoras" runat="server" Text='<%# Eval("hora") %>' Columns="5" />
                    <asp:CompareValidator ID="cvHoras" runat="server" ControlToValidate="txtHoras" Operator="DataTypeCheck" Type="Integer" Text="Número entero" Display="Dynamic" />
                    <asp:Label ID="lblIdActividadCronograma" runat="server" Text='<%# Eval("idActividadCronograma") %>' Style="display:none" />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:Label ID="lblTotalHoras" runat="server" Visible="false" /><br />
    <asp:Button ID="btnGuardar" runat="server" Text="Guardar" />
    <asp:Button ID="btnReporte" runat="server" Text="Memorando de planeación" CausesValidation="false" />
    <asp:Button ID="btnVolver" runat="server" Text="Volver" CausesValidation="false" />
</asp:Content>
