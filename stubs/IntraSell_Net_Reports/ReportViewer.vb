' Stand-in for IntraSell_Net_Reports.ReportViewer of the host program: a window that holds one report viewer.
Imports System.Windows.Forms

Public Class ReportViewer
    Inherits Form

    Private ReadOnly _viewer As New Microsoft.Reporting.WinForms.ReportViewer

    Public Sub New()
        Text = "Bericht"
        Width = 900
        Height = 600
        Controls.Add(_viewer)
    End Sub

    Public Function GetReportViewer() As Microsoft.Reporting.WinForms.ReportViewer
        Return _viewer
    End Function

End Class
