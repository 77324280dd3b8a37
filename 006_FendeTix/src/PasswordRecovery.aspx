<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.PasswordRecovery" %>
<html>
<head><title>Password Recovery</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server">
<table width="100%">
  <tr><td><span class="clsTitle">Password Recovery</span><br />Type the email address of your account; your password is sent to it.</td></tr>
  <tr><td id="tdControls" runat="server"><asp:TextBox ID="txtEmail" runat="server" CssClass="clsTextBox" /> <asp:Button ID="btnSendPassword" runat="server" Text="Send Password" /></td></tr>
</table>
</form>
</body>
</html>
