<%@ Application Inherits="B301_31_Parent1.Global" %>
