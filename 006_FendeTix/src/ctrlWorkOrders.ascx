<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlWorkOrders" %>
<table width="100%">
  <tr><td><span class="clsTitle">Work Orders</span><br /><asp:Label ID="lblSubTitle" runat="server" /></td></tr>
  <tr><td>Folder <asp:DropDownList ID="lstFolders" runat="server" AutoPostBack="true" CssClass="clsList" />
      Sort by <asp:DropDownList ID="lstFields" runat="server" AutoPostBack="true" CssClass="clsList" /></td></tr>
  <tr><td id="tdSearchResults" runat="server"></td></tr>
</table>
