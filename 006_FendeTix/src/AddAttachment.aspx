<%@ Page Language="C#" AutoEventWireup="false" Inherits="FendeTix.AddAttachment" %>
<html>
<head><title>Add Attachment</title><link rel="stylesheet" href="Styles.css" /></head>
<body>
<form id="Form1" runat="server" enctype="multipart/form-data">
<span class="clsTitle">Add Attachment</span><br />
<input type="file" id="txtFile" runat="server" /><br />
<asp:Button ID="btnUpload" runat="server" Text="Upload" /> <input type="button" value="Cancel" onclick="self.close();" />
</form>
</body>
</html>
