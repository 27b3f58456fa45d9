<%@ WebService Class="PrintData" %>
