<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlSearchNoResults" %>
<asp:Label ID="Label1" runat="server" Text="No results were found." />
