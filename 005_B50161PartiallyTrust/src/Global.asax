<%@ Application Inherits="B501_61_PartiallyTrust.Global" %>
