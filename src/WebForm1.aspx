<%-- Language="C#": the page holds no inline code, and Debian has no VB page compiler (vbnc). --%>
<%@ Page Language="C#" AutoEventWireup="false" CodeBehind="WebForm1.aspx.vb" Inherits="TableAtRunTime.WebForm1" %>
<%@ Register Assembly="Telerik.ReportViewer.WebForms" Namespace="Telerik.ReportViewer.WebForms" TagPrefix="rv" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>TableAtRunTime</title>
</head>
<body>
    <form id="form1" runat="server">
        <rv:ReportViewer ID="ReportViewer1" runat="server" />
    </form>
</body>
</html>
