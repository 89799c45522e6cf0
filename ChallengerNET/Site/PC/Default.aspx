<%@ Page Language="C#" AutoEventWireup="true" Inherits="PC_Default" %>
