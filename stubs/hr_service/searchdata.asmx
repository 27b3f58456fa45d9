<%@ WebService Class="SearchData" %>
