<%@ WebService Class="DeleteData" %>
