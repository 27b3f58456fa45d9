<%@ WebService Class="SoftwareVersion" %>
