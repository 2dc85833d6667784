<%@ Application Inherits="konchiha.Global" %>
