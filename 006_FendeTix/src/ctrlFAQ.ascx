<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlFAQ" %>
<table width="100%">
  <tr><td><asp:LinkButton ID="clsLink" runat="server" CssClass="cssLink" /></td></tr>
  <tr id="trAnswer" runat="server"><td><asp:Label ID="lblAnswer" runat="server" /></td></tr>
</table>
