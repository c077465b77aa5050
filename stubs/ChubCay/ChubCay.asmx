<%@ WebService Language="VB" Class="ChubCayStub.ChubCayService, ChubCayHost" %>
