<%@ WebService Class="ProcessOrder" %>
