<%@ Assembly Name="Com.Alvozo.Reportes, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null"  %>
<%@ Assembly Name="Telerik.ReportViewer.WebForms, Version=9.3.11.719, Culture=neutral, PublicKeyToken=a9d7983dfcc261be" %>
<%@ Page validateRequest="false" Language="vb" AutoEventWireup="false"   MasterPageFile="~/PlanesMejoramiento.Master" CodeBehind="ReportePlaneacionDelSeguimiento.aspx.vb" Inherits="ZalsaNex.ReportePlaneacionDelSeguimiento" EnableEventValidation="false"  %>
<%@ Reference Control="~/PlanesMejoramiento.Master" %>
<%@ Register assembly="Telerik.ReportViewer.WebForms, Version=9.3.11.719, Culture=neutral, PublicKeyToken=a9d7983dfcc261be" namespace="Telerik.ReportViewer.WebForms" tagprefix="telerik" %>

<asp:Content ID="Content1" ContentPlaceHolderID="MainContent" runat="server">
    <telerik:ReportViewer ID="rvReportePlaneacionDelSeguimiento" runat="server" Width="100%" Height="100%" ReportSourceUrl="Com.Alvozo.Reportes.ReportePlaneacionDelSeguimiento">
    </telerik:ReportViewer>

</asp:Content>
