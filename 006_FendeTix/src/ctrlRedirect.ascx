<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlRedirect" %>
<table width="100%">
  <tr><td><asp:Image ID="imgInformation" runat="server" ImageUrl="Images/imgInfo.gif" /> <asp:Label ID="lblMessage" runat="server" /></td></tr>
  <tr><td><input type="button" id="btnOK" runat="server" value="OK" /></td></tr>
</table>
