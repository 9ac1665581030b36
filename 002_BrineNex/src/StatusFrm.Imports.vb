Imports System.Deployment.Application
Imports System.Windows.Forms.DataVisualization.Charting
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Threading.Thread

Partial Public Class StatusFrm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
