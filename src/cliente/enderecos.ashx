<%@ WebHandler Class="cliente_enderecos" %>
