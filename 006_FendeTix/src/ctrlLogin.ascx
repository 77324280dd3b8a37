<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlLogin" %>
<table id="tblSubmit" runat="server" width="100%">
  <tr><td><asp:Label ID="lblTitle" runat="server" CssClass="clsTitle" Text="Login or Register" /><br /><asp:Label ID="lblSubTitle" runat="server" Text="Specify your username and password to login, or register a new account." /></td></tr>
  <tr><td id="cellDescription1" runat="server"></td></tr>
  <tr><td id="tdLogin" runat="server" valign="top">
    <table id="tblLogin" runat="server">
      <tr><td>Username</td><td><asp:TextBox ID="txtUsername" runat="server" CssClass="clsTextBox" /></td></tr>
      <tr><td>Password</td><td><asp:TextBox ID="txtPassword" runat="server" TextMode="Password" CssClass="clsTextBox" /></td></tr>
      <tr><td></td><td><asp:Button ID="btnLogin" runat="server" Text="Login" /> <asp:HyperLink ID="lnkPass" runat="server" Text="Forgot your password?" CssClass="cssLink" /></td></tr>
    </table>
  </td></tr>
  <tr><td><img id="imgDivider" runat="server" src="Images/imgSep2.gif" alt="" /></td></tr>
  <tr><td>
    <table id="tblRegister" runat="server">
      <tr><td>New here? Register an account to submit and follow your requests.</td></tr>
      <tr><td><asp:Button ID="btnRegister" runat="server" Text="Register" /></td></tr>
    </table>
  </td></tr>
</table>
