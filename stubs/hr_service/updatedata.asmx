<%@ WebService Class="UpdateData" %>
