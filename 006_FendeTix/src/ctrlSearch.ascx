<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlSearch" %>
<table width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" CssClass="clsTitle" /><br /><asp:Label ID="lblSubTitle" runat="server" /></td></tr>
  <tr><td>
    <asp:TextBox ID="txtCriteria" runat="server" CssClass="clsTextBox" />
    <asp:DropDownList ID="lstSearchType" runat="server" AutoPostBack="true" CssClass="clsList">
      <asp:ListItem>Work Orders</asp:ListItem>
      <asp:ListItem>Knowledge Base</asp:ListItem>
    </asp:DropDownList>
    <asp:Button ID="btnSeachItems" runat="server" Text="Search" />
  </td></tr>
  <tr><td><table id="tbltips" runat="server"><tr><td>Type a few words of what you are looking for, then click Search.</td></tr></table></td></tr>
  <tr><td id="tdSearchResults" runat="server"></td></tr>
</table>
