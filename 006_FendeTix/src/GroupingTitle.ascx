<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.GroupingTitle" %>
<asp:Label ID="lblTitle" runat="server" Font-Bold="true" />
