<%@ WebService Class="ViewData" %>
