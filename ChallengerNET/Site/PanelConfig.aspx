<%@ Page Language="C#" AutoEventWireup="true" Inherits="PanelConfig" %>
