<%@ Page Language="C#" AutoEventWireup="true" Inherits="_Library_MapElement" %>
<%-- Plainest markup for the code-behind 078_Library/src/MapElement.aspx.cs (no markup in the tree): it draws the icon itself. --%>
