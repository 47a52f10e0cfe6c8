<%@ WebService Language="VB" Class="Cylaza.Mediware.CAS.Core.DialysisLookup" %>
