<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlWorkOrderPanel" %>
<table width="100%">
  <tr><td><asp:Image ID="imgInformation" runat="server" ImageUrl="Images/imgInfo.gif" /> <asp:Label ID="lblMessage" runat="server" /></td></tr>
</table>
