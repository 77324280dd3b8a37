<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlBulletin" %>
<table width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" Font-Bold="true" /></td></tr>
  <tr><td><asp:Label ID="lblDescription" runat="server" /></td></tr>
</table>
