' Imports GMap.NET map and marker namespaces for the empty sdMarker class.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Public Class sdMarker

End Class
