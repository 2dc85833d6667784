<%@ Application Inherits="B301_11_identity.Global" %>
