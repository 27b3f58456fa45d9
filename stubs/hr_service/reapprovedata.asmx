<%@ WebService Class="ReApproveData" %>
