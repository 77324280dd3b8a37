<%@ Control Language="C#" AutoEventWireup="false" %>
<span class="clsTitle">Request History</span>
