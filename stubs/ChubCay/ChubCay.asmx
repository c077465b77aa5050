<%-- Stand-in for the ChubCay web service: see ChubCayService.vb. --%>
<%@ WebService Language="VB" Class="ChubCayStub.ChubCayService, ChubCayHost" %>
