<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.ItemLookup" %>
<html>
<head><title>Lookup</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server">
<div id="divMain" runat="server"></div>
<asp:Button ID="btnSelect" runat="server" Text="Select" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" />
</form>
</body>
</html>
