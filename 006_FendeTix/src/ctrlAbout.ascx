<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlAbout" %>
<table width="100%">
  <tr><td><span class="clsTitle">About</span><br />DranoTro Web Client: submit and follow your requests, search the knowledge base and read the bulletins of your help desk.</td></tr>
</table>
