<%@ WebService Class="AVLWebService, AVLServer" %>
