<%@ WebService Class="ApproveData" %>
