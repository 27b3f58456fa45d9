<%@ WebService Class="webjxc_service" %>
