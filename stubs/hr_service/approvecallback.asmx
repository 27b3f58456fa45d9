<%@ WebService Class="ApproveCallback" %>
