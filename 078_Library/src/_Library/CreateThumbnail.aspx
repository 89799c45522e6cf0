<%@ Page Language="C#" AutoEventWireup="true" Inherits="_Library_CreateThumbnail" Codebehind="CreateThumbnail.aspx.cs" %>
