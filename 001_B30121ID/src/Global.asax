<%@ Application Inherits="B301_21_ID.Global" %>
