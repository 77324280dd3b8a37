<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlHistory" %>
<table width="100%">
  <tr><td><span class="clsTitle">Request History</span><br />The requests you have submitted.</td></tr>
  <tr><td id="tdSearchResults" runat="server"></td></tr>
</table>
