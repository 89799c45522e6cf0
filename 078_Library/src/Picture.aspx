<%@ page language="C#" inherits="_Library_Picture" EnableViewState="False" Codebehind="Picture.aspx.cs" %>
