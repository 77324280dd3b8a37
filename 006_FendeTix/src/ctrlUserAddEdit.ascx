<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlUserAddEdit" %>
<%@ Register TagPrefix="dt" Namespace="FendeTix.DranoTro.Components.WebControls" Assembly="DranoTro.WebClient" %>
<table width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" CssClass="clsTitle" /><br /><asp:Label ID="lblSubTitle" runat="server" /></td></tr>
  <tr><td id="tdControls" runat="server"><dt:FieldFormControl ID="FieldFormControl1" runat="server" /></td></tr>
  <tr><td><asp:Button ID="btnSave" runat="server" Text="Save" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /></td></tr>
</table>
