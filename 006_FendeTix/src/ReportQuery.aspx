<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.ReportQuery" %>
<html>
<head><title>Report</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server">
<table width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" CssClass="clsTitle" /><br /><asp:Label ID="lblSubTitle" runat="server" /><br /><asp:Label ID="lblCurrentDate" runat="server" /></td></tr>
  <tr><td id="tdReport" runat="server"></td></tr>
</table>
</form>
</body>
</html>
