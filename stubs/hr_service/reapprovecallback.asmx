<%@ WebService Class="ReApproveCallback" %>
