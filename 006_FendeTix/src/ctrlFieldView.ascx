<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ctrlFieldView" %>
<div><asp:Label ID="lblFieldName" runat="server" />: <asp:Label ID="lblValue" runat="server" /></div>
