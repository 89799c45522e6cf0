<%@ WebHandler Language="C#" Class="Cam" %>
