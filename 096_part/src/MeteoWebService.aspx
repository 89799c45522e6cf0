<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_SetMeteo_MeteoWebService" CodeFile="MeteoWebService.aspx.cs" %><%@ Reference Control="MeteoGraph.ascx" %>
