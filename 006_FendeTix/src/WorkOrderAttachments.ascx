<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlWorkOrderAttachments" %>
<table width="100%">
  <tr><td><b>Attachments</b></td></tr>
  <tr><td><asp:ListBox ID="lstAttachments" runat="server" /></td></tr>
  <tr><td><input type="button" id="btnAdd" runat="server" value="Add" /> <asp:Button ID="btnRemove" runat="server" Text="Remove" /> <asp:Button ID="btnView" runat="server" Text="View" /></td></tr>
</table>
