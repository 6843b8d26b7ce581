<%@ Application Inherits="VB_Web_Data_DataSets.Global" %>
