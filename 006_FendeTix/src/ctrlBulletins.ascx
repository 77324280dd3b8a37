<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlBulletins" %>
<table width="100%">
  <tr><td><span class="clsTitle">Bulletins</span><br />The bulletins posted for you.</td></tr>
  <tr><td id="tdBulletins" runat="server"></td></tr>
</table>
