<%@ WebHandler Language="C#" Class="LogAndRecord" %>
