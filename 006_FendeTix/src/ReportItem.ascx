<%@ Control Language="C#" AutoEventWireup="false" Inherits="FendeTix.ReportItem" %>

