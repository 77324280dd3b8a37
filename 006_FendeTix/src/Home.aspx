<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.Home" %>
<html>
<head><title>DranoTro Web Client</title><link rel="stylesheet" href="Styles.css" /><script type="text/javascript">function openPopup(url, w, h) { window.open(url, "popup", "width=" + w + ",height=" + h + ",scrollbars=yes,resizable=yes"); }</script></head>
<body>
<form id="Form1" runat="server">
<table id="tableMain" runat="server" width="100%" cellspacing="0" cellpadding="0">
  <tr><td id="tdTop" runat="server" colspan="2" class="clsTop"><img src="Images/imgLogo.gif" alt="DranoTro Web Client" /> <asp:LinkButton ID="lblLogOff" runat="server" /></td></tr>
  <tr>
    <td id="tdLeft" runat="server" valign="top" width="180">
      <table id="tableLeft" runat="server">
        <tr id="tdSubmit" runat="server"><td id="tdSubmitRequestImg" runat="server"></td><td id="tdSubmitRequest" runat="server"><asp:HyperLink ID="lblSubmit" runat="server" NavigateUrl="Home.aspx?CurrentPage=0" Text="Submit Request" /></td></tr>
        <tr><td id="tdRequestHistoryImg" runat="server"></td><td id="tdRequestHistory" runat="server"><asp:HyperLink ID="lblHistory" runat="server" NavigateUrl="Home.aspx?CurrentPage=1" Text="Request History" /></td></tr>
        <tr id="trWO" runat="server"><td id="tdWorkOrdersImg" runat="server"></td><td id="tdWorkOrders" runat="server"><asp:HyperLink ID="lblWorkOrders" runat="server" NavigateUrl="Home.aspx?CurrentPage=9" Text="Work Orders" /></td></tr>
        <tr><td id="tdKnowledgebaseImg" runat="server"></td><td id="tdKnowledgeBase" runat="server"><asp:HyperLink ID="lblSearch" runat="server" NavigateUrl="Home.aspx?CurrentPage=5" Text="Knowledge Base" /></td></tr>
        <tr><td id="tdBulletinImg" runat="server"></td><td id="tdBulletins" runat="server"><asp:HyperLink ID="lblBulletins" runat="server" NavigateUrl="Home.aspx?CurrentPage=6" Text="Bulletins" /></td></tr>
        <tr><td id="tdAccountImg" runat="server"></td><td id="tdAccountSettings" runat="server"><asp:HyperLink ID="lblSettings" runat="server" NavigateUrl="Home.aspx?CurrentPage=2" Text="Account Settings" /></td></tr>
        <tr><td id="tdAboutImg" runat="server"></td><td id="tdAbout" runat="server"><asp:HyperLink ID="lblAbout" runat="server" NavigateUrl="Home.aspx?CurrentPage=3" Text="About" /></td></tr>
      </table>
    </td>
    <td id="tdLeftMain" runat="server" width="1"></td>
  </tr>
  <tr><td id="tdCenter" runat="server" colspan="2" valign="top"></td></tr>
</table>
</form>
</body>
</html>
