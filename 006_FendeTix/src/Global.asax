<%@ Application Language="C#" Inherits="FendeTix.Global" %>
