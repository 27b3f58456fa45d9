<%@ WebService Class="ProcessData" %>
