<%@ WebService Class="InsertData" %>
