<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.DranoTro.Components.WebControls.FieldControl" %>
<table width="100%">
  <tr><td width="30%"><asp:Label ID="lblFieldName" runat="server" /></td><td id="pnlControl" runat="server"></td><td id="pnlLookup" runat="server" width="20"><asp:ImageButton ID="btnBrowseObject" runat="server" ImageUrl="Images/imgBrowse.gif" AlternateText="..." /></td></tr>
</table>
