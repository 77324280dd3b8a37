<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlKB" %>
<table width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" CssClass="clsTitle" /><br /><asp:Label ID="lblSubTitle" runat="server" /></td></tr>
  <tr><td>Category: <asp:Label ID="lblCategory" runat="server" /></td></tr>
  <tr><td>Published by: <asp:Label ID="lblPublishedBy" runat="server" />, <asp:Label ID="lblDatePublished" runat="server" /></td></tr>
  <tr><td><b>Description</b><br /><asp:Label ID="lblDescription" runat="server" /></td></tr>
  <tr><td>
    <table id="tblResolution" runat="server" width="100%"><tr><td><b>Resolution</b><br /><asp:Label ID="lblResolution" runat="server" /></td></tr></table>
  </td></tr>
  <tr><td id="tdFAQ" runat="server"></td></tr>
  <tr><td id="tdAttachments" runat="server"></td></tr>
</table>
