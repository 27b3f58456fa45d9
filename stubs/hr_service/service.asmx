<%@ WebService Class="service" %>
