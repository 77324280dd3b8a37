<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.Redirect" %>
<html>
<head><title>DranoTro Web Client</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server">
<asp:Label ID="lblMessage" runat="server" />
</form>
</body>
</html>
