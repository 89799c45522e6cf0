<%@ Page Language="C#" AutoEventWireup="true" Inherits="Panels_Computer_Assistants_Energy_AjaxEnergy" %>
