<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ReportListing" %>
<table id="tblMain" runat="server" width="100%" class="clsList">
  <tr><td id="tdColumns" runat="server"></td></tr>
</table>
