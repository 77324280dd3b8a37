<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.DateTimeSelector" %>
<html>
<head><title>Select a date</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server">
<asp:Calendar ID="lstCalendar" runat="server" />
<asp:CheckBox ID="chkSpecifyTime" runat="server" AutoPostBack="true" Text="Specify a time" /><br />
<asp:DropDownList ID="lstHours" runat="server" /> : <asp:DropDownList ID="lstMinutes" runat="server" />
<asp:DropDownList ID="lstAmPm" runat="server"><asp:ListItem>AM</asp:ListItem><asp:ListItem>PM</asp:ListItem></asp:DropDownList><br />
<asp:Button ID="btnOK" runat="server" Text="OK" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" />
</form>
</body>
</html>
