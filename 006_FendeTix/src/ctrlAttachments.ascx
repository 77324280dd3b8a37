<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlAttachments" %>
<table width="100%">
  <tr><td><b>Attachments</b></td></tr>
  <tr><td><asp:ListBox ID="lstAttachments" runat="server" Width="100%" /></td></tr>
  <tr><td><asp:Button ID="btnView" runat="server" Text="View" /></td></tr>
</table>
