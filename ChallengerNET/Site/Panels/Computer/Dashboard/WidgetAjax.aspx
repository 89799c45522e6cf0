<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Dashboard_WidgetAjax" %>
