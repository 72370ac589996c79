<%@ WebService Language="VB" Class="WsCheques.Servicio" %>
