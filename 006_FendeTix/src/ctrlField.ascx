<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlField" %>
<table id="tblField" runat="server" width="100%">
  <tr><td><asp:Label ID="lblName" runat="server" /></td><td><asp:TextBox ID="txtValue" runat="server" CssClass="clsTextBox" /></td><td id="tdLookup" runat="server"><asp:ImageButton ID="btnLookup" runat="server" ImageUrl="Images/imgBrowse.gif" AlternateText="..." /></td></tr>
</table>
