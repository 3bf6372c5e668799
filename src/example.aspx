<%@ Page AutoEventWireup="false" Inherits="example" %>
