<%@ Page Language="C#" AutoEventWireup="true" Inherits="_Library_MkElement" %>
<%-- Plainest markup for ~/_Library/MkElement.aspx (App_Code/MkElement.aspx.cs): it draws the tile itself. --%>
